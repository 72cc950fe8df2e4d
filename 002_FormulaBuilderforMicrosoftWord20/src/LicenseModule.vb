' Works out the add-in's trial or licensed state from registry values and a per-user INI profile,
' sets module-wide flags from it, and shows a reminder form at most once a day. LoadRegistryState
' reads an activation value into ActivationState and builds LicenseText and KeyPath from it.
' Initialize then reads owner, install path and company from the same registry key, creates or
' fills the profile file under the user's application data folder, and on the 2003 path passes
' OwnerName to UserInformationScreen. That method computes the remaining days, sets the state
' flags and calls one of the two notice routines, which record in the INI file the date a form was
' last shown.
Imports System.IO
Imports Microsoft.Win32

Module LicenseModule
    ''' <summary>
    ''' Set by Initialize to the roaming application data folder; both notice routines build the INI
    ''' path from it, so they rely on Initialize having run first.
    ''' </summary>
    Friend AppDataPath As String
    Friend ReservedText As String
    ''' <summary>
    ''' Days left as computed by UserInformationScreen: the smaller of the trial allowance and the
    ''' days until ExpiryDate, stored only when that value is positive.
    ''' </summary>
    Friend RemainingDays As Double
    Friend InstallPath As String
    Friend OwnerName As String
    Friend CompanyName As String
    ''' <summary>
    ''' Assigned only in LoadRegistryState, from the activation value before the suffix is appended.
    ''' </summary>
    Friend KeyPath As String
    Friend ReadOnly ProductCode As String = ResourceDecoder.DecryptString(708601108)
    Friend ReadOnly ValueSuffix As String = ResourceDecoder.DecryptString(708601090)
    ''' <summary>
    ''' Length of the trial, counted from the date parsed out of OwnerName; UserInformationScreen
    ''' subtracts the elapsed days from it.
    ''' </summary>
    Friend ReadOnly TrialDays As Double = 30
    ''' <summary>
    ''' Fixed cutoff that caps the trial no matter when it started; DbHave is the number of days
    ''' from today to this date.
    ''' </summary>
    Friend ReadOnly ExpiryDate As Date = #3/31/2011#
    Friend ReadOnly ProductSection As String = ResourceDecoder.DecryptString(708583670)
    Friend IsExpired As Boolean = False
    Friend ReadOnly TrialMarker As String = ResourceDecoder.DecryptString(708601133)
    Friend ReadOnly FullMarker As String = ResourceDecoder.DecryptString(708601073)
    Friend ReadOnly RegistrySubKey As String = ResourceDecoder.DecryptString(708601090)
    ''' <summary>
    ''' Holds a plain Object until LoadRegistryState replaces it with the registry value or a
    ''' fallback string; the string comparisons in the other methods rely on that replacement and
    ''' see the value with the suffix already appended.
    ''' </summary>
    Friend ActivationState As Object = New Object()
    ''' <summary>
    ''' LoadRegistryState appends the activation value to this text, so each further call appends it
    ''' again.
    ''' </summary>
    Friend LicenseText As String = ResourceDecoder.DecryptString(708600981)
    Friend ReadOnly WordVersion As String = ResourceDecoder.DecryptString(708600968)
    ''' <summary>
    ''' TrialActive, TrialNoticeDue, LicenseValid, NoticeRequired and ExpireChecked are set together
    ''' by UserInformationScreen in one of three combinations: days still left, period run out, or
    ''' company matching the marker.
    ''' </summary>
    Friend TrialActive As Boolean = False
    Friend TrialNoticeDue As Boolean = False
    Friend LicenseValid As Boolean = False
    Friend IsFullLicense As Boolean = False
    Friend NoticeRequired As Boolean = False
    Friend ExpireChecked As Boolean = False

    Friend Sub LoadRegistryState()


        ' Registry.GetValue returns Nothing only when the key itself is missing; a missing value
        ' under an existing key yields the supplied default, so the Else fallback covers just the
        ' missing-key case.
        If Registry.GetValue(ResourceDecoder.DecryptString(708579485) + RegistrySubKey, ResourceDecoder.DecryptString(708579396), ResourceDecoder.DecryptString(708584007)) IsNot Nothing Then
            ActivationState = Registry.GetValue(ResourceDecoder.DecryptString(708579485) + RegistrySubKey, ResourceDecoder.DecryptString(708579396), ResourceDecoder.DecryptString(708584007))
        Else
            ActivationState = ResourceDecoder.DecryptString(708579442)
        End If

        ' LicenseText and KeyPath are built before the suffix is appended below, so they carry the
        ' raw activation value while ActivationState keeps the suffixed one.
        LicenseText = LicenseText + (ResourceDecoder.DecryptString(708576259) & ActivationState)
        KeyPath = ResourceDecoder.DecryptString(708601013) & ActivationState & ResourceDecoder.DecryptString(708600999)
        ' ActivationState is typed Object, so + is resolved at run time; with a string value it
        ' concatenates.
        ActivationState = ActivationState + ResourceDecoder.DecryptString(708600920)

    End Sub

    ''' <summary>
    ''' Loads owner, install path and company from the registry, makes sure the profile folder and
    ''' INI file exist and hold those values, then runs the trial check when WordVersion is 2003.
    ''' </summary>
    Friend Sub Initialize()

        Dim FileLocation As String = Nothing
        Dim FileName As String = Nothing
        Dim CompanyRegistryName As String = Nothing
        Dim RegistryKeyAddition As String = Nothing
        Dim SubDirectoryKey As String = Nothing
        Dim CheckFileData As String = Nothing

        Try

            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            '++++++++Formula Builder for Microsoft Word 2003 Section Begin-+++++++++++++++++++++++++++++
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            If Registry.GetValue(ResourceDecoder.DecryptString(708579485) + RegistrySubKey, ResourceDecoder.DecryptString(708579386), ResourceDecoder.DecryptString(708584007)) IsNot Nothing Then
                ' Each value is assigned only when GetValue returns something; otherwise the field
                ' stays Nothing, which VB's = later treats as equal to String.Empty.
                OwnerName = Registry.GetValue(ResourceDecoder.DecryptString(708579485) + RegistrySubKey, ResourceDecoder.DecryptString(708579386), ResourceDecoder.DecryptString(708584007))
            End If

            If Registry.GetValue(ResourceDecoder.DecryptString(708579485) + RegistrySubKey, ResourceDecoder.DecryptString(708579336), ResourceDecoder.DecryptString(708584007)) IsNot Nothing Then
                InstallPath = Registry.GetValue(ResourceDecoder.DecryptString(708579485) + RegistrySubKey, ResourceDecoder.DecryptString(708579336), ResourceDecoder.DecryptString(708584007))
            End If

            If Registry.GetValue(ResourceDecoder.DecryptString(708579485) + RegistrySubKey, ResourceDecoder.DecryptString(708579410), ResourceDecoder.DecryptString(708584007)) IsNot Nothing Then
                CompanyName = Registry.GetValue(ResourceDecoder.DecryptString(708579485) + RegistrySubKey, ResourceDecoder.DecryptString(708579410), ResourceDecoder.DecryptString(708584007))
            End If

            '++++++++Formula Builder for Microsoft Word 2003 Section End++++++++++++++++++++++++++++++

            If ActivationState = ResourceDecoder.DecryptString(708583817) Then

                ' Chooses the INI section prefix whose entries get refreshed below, depending on
                ' whether ActivationState matches the compared string.
                SubDirectoryKey = ResourceDecoder.DecryptString(708600905)

            Else

                SubDirectoryKey = ResourceDecoder.DecryptString(708600944)

            End If

            AppDataPath = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
            FileLocation = AppDataPath + ResourceDecoder.DecryptString(708579429)
            ' Despite its name this is a folder path; it is created when absent, before the INI
            ' file is opened or created.
            FileName = AppDataPath + ResourceDecoder.DecryptString(708600955)

            'Check Directory for profile.
            If Not Directory.Exists(FileName) Then

                Directory.CreateDirectory(FileName)

            End If

            ' Constructed before the existence check, but only read or written in the Else branch,
            ' where the file already exists.
            Dim confhighlite As New IniFile(AppDataPath + ResourceDecoder.DecryptString(708579429))


            If Not File.Exists(FileLocation) Then

                ' Both branches write the same lines in the same order; they differ only in which
                ' of the two blocks receives CompanyName, InstallPath and OwnerName, and the other
                ' block gets the labels with nothing after them.
                Dim temporaryStream As FileStream = File.Create(FileLocation)
                If ActivationState = ResourceDecoder.DecryptString(708583817) Then

                    WriteStream(temporaryStream, ResourceDecoder.DecryptString(708600932))
                    WriteStream(temporaryStream, Environment.NewLine & ResourceDecoder.DecryptString(708600856) & CompanyName)
                    WriteStream(temporaryStream, Environment.NewLine & ResourceDecoder.DecryptString(708600845) & InstallPath)
                    WriteStream(temporaryStream, Environment.NewLine & ResourceDecoder.DecryptString(708600894) & OwnerName)
                    WriteStream(temporaryStream, Environment.NewLine & ResourceDecoder.DecryptString(708601811))
                    ' Blank line separating the two blocks.
                    WriteStream(temporaryStream, Environment.NewLine)
                    WriteStream(temporaryStream, Environment.NewLine & ResourceDecoder.DecryptString(708601800))
                    WriteStream(temporaryStream, Environment.NewLine & ResourceDecoder.DecryptString(708600856))
                    WriteStream(temporaryStream, Environment.NewLine & ResourceDecoder.DecryptString(708600845))
                    WriteStream(temporaryStream, Environment.NewLine & ResourceDecoder.DecryptString(708600894))
                    WriteStream(temporaryStream, Environment.NewLine & ResourceDecoder.DecryptString(708601811))

                Else

                    WriteStream(temporaryStream, ResourceDecoder.DecryptString(708600932))
                    WriteStream(temporaryStream, Environment.NewLine & ResourceDecoder.DecryptString(708600856))
                    WriteStream(temporaryStream, Environment.NewLine & ResourceDecoder.DecryptString(708600845))
                    WriteStream(temporaryStream, Environment.NewLine & ResourceDecoder.DecryptString(708600894))
                    WriteStream(temporaryStream, Environment.NewLine & ResourceDecoder.DecryptString(708601811))
                    WriteStream(temporaryStream, Environment.NewLine)
                    WriteStream(temporaryStream, Environment.NewLine & ResourceDecoder.DecryptString(708601800))
                    WriteStream(temporaryStream, Environment.NewLine & ResourceDecoder.DecryptString(708600856) & CompanyName)
                    WriteStream(temporaryStream, Environment.NewLine & ResourceDecoder.DecryptString(708600845) & InstallPath)
                    WriteStream(temporaryStream, Environment.NewLine & ResourceDecoder.DecryptString(708600894) & OwnerName)
                    WriteStream(temporaryStream, Environment.NewLine & ResourceDecoder.DecryptString(708601811))

                End If
                ' On this first-run path the empty-value fallbacks for OwnerName and InstallPath
                ' further down are skipped.
                temporaryStream.Close()
            Else

                'Check for Default Data Mode to perform write operations

                CheckFileData = confhighlite.GetString(SubDirectoryKey + ResourceDecoder.DecryptString(708601852), ResourceDecoder.DecryptString(708579336), ResourceDecoder.DecryptString(708601836))

                ' An entry counts as unset when it reads empty or comes back as the default passed
                ' to GetString; only then is it overwritten, so a value already in the file is
                ' kept even if the registry holds a different one.
                If CheckFileData = String.Empty Or CheckFileData = ResourceDecoder.DecryptString(708601836) Then
                    confhighlite.WriteString(SubDirectoryKey + ResourceDecoder.DecryptString(708601852), ResourceDecoder.DecryptString(708579336), InstallPath)
                End If

                CheckFileData = confhighlite.GetString(SubDirectoryKey + ResourceDecoder.DecryptString(708601852), ResourceDecoder.DecryptString(708579386), ResourceDecoder.DecryptString(708601836))

                If CheckFileData = String.Empty Or CheckFileData = ResourceDecoder.DecryptString(708601836) Then
                    confhighlite.WriteString(SubDirectoryKey + ResourceDecoder.DecryptString(708601852), ResourceDecoder.DecryptString(708579386), OwnerName)
                End If

                CheckFileData = confhighlite.GetString(SubDirectoryKey + ResourceDecoder.DecryptString(708601852), ResourceDecoder.DecryptString(708579410), ResourceDecoder.DecryptString(708601836))

                If CheckFileData = String.Empty Or CheckFileData = ResourceDecoder.DecryptString(708601836) Then
                    confhighlite.WriteString(SubDirectoryKey + ResourceDecoder.DecryptString(708601852), ResourceDecoder.DecryptString(708579410), CompanyName)
                End If

                ' A missing registry value left OwnerName as Nothing, which also compares equal
                ' here, so it gets the fallback too.
                If OwnerName = String.Empty Then
                    OwnerName = ResourceDecoder.DecryptString(708601755)
                End If

                If InstallPath = String.Empty Then
                    InstallPath = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) + ResourceDecoder.DecryptString(708600955)
                End If

            End If

            ' CDbl throws if WordVersion is not numeric, and the catch below reports it; any other
            ' number sends OwnerName to CheckTrialDates instead.
            If CDbl(WordVersion) = 2003 Then

                UserInformationScreen(OwnerName)

            Else

                CheckTrialDates(OwnerName)

            End If

        Catch ex As Exception

            ' Reports the error and sets ScreenUpdating back to True on the add-in's application;
            ' the same pair appears in the other handlers.
            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)

            AddInAccessor.GetAddIn().Application.ScreenUpdating = True

        End Try

    End Sub

    ''' <summary>
    ''' Appends Data to the open stream as UTF-8; GetBytes does not emit the encoding's byte order
    ''' mark, so none is written even on the first call.
    ''' </summary>
    Private Sub WriteStream(ByVal stream As FileStream, ByVal Data As String)

        Try

            Dim info As Byte() = New System.Text.UTF8Encoding(True).GetBytes(Data)
            stream.Write(info, 0, info.Length)

        Catch ex As Exception

            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)

            AddInAccessor.GetAddIn().Application.ScreenUpdating = True

        End Try

    End Sub

    ''' <summary>
    ''' Parses ValueData as the trial start date and sets the state flags from the smaller of the
    ''' days left in the trial and the days left before ExpiryDate.
    ''' </summary>
    Private Sub UserInformationScreen(ByVal ValueData As String)

        Dim DtoD, DbHave As Double
        Dim Today As Date = Date.Today
        Dim DtoC As Date
        Dim Fileform As New TrialNoticeForm
        Dim TrialForm As New ExpireForm
        Dim TrialModeData As String = String.Empty

        Try

            ' If ValueData is not a date, CDate throws and the catch reports it without changing
            ' any flag.
            DtoC = CDate(ValueData)

            Dim Expirationdatetoday As TimeSpan = Today - DtoC

            ' For example, a start date 10 days ago gives TotalDays 10 and DtoD = 30 - 10 = 20.
            DtoD = TrialDays - Expirationdatetoday.TotalDays

            ' Negative once today is past ExpiryDate.
            DbHave = (ExpiryDate - Today).TotalDays

            If ActivationState = ResourceDecoder.DecryptString(708583817) Then

                TrialModeData = FullMarker

            Else

                TrialModeData = TrialMarker

            End If

            ' When CompanyName equals the marker for the current state, the dates are not checked
            ' at all: the license is marked valid, ExpireChecked stays False and no notice is
            ' shown.
            If CompanyName <> TrialModeData Then

                ' With DtoD = 20: if DbHave is 50 the trial allowance is the tighter limit and
                ' this branch uses 20; if DbHave is 5 the Else branch uses 5; equal values go to
                ' the Else branch.
                If DbHave > DtoD Then

                    ' Zero counts as run out, so on the last day the expired branch runs.
                    If DtoD > 0 Then

                        TrialActive = True
                        TrialNoticeDue = True
                        LicenseValid = True
                        NoticeRequired = True
                        ExpireChecked = True

                        If ActivationState = ResourceDecoder.DecryptString(708583817) Then
                            IsFullLicense = True
                        End If

                        RemainingDays = DtoD

                        'This is when the days remaining is displayed on every instance of the program.
                        If Not SettingsAccess.GetSettings().TrialExpireNoticeForm Then
                            'Reason: Controls the number of days remaining screen.
                            TrialExpireNoticeScreen()
                        End If

                        NoticeRequired = True

                    Else

                        IsExpired = True
                        TrialActive = False
                        TrialNoticeDue = False
                        LicenseValid = False
                        NoticeRequired = False
                        ExpireChecked = True

                        If ActivationState = ResourceDecoder.DecryptString(708583817) Then
                            IsFullLicense = False
                        End If


                        'This is when the Trial has Expired.
                        If Not SettingsAccess.GetSettings().ExpireNoticeForm Then
                            'Reason: Controls the number of days remaining screen.
                            ExpireNoticeScreen()
                        End If


                    End If

                Else

                    ' Same outcome as above, but the limit checked is the days until ExpiryDate.
                    If DbHave > 0 Then

                        RemainingDays = DbHave
                        TrialActive = True
                        TrialNoticeDue = True
                        LicenseValid = True
                        NoticeRequired = True
                        ExpireChecked = True

                        If ActivationState = ResourceDecoder.DecryptString(708583817) Then
                            IsFullLicense = True
                        End If

                        RemainingDays = DbHave

                        'This is when the days remaining is displayed on every instance of the program.
                        If Not SettingsAccess.GetSettings().TrialExpireNoticeForm Then
                            'Reason: Controls the number of days remaining screen.
                            TrialExpireNoticeScreen()
                        End If

                    Else

                        IsExpired = True
                        TrialActive = False
                        TrialNoticeDue = False
                        LicenseValid = False
                        NoticeRequired = False
                        ExpireChecked = True

                        If ActivationState = ResourceDecoder.DecryptString(708583817) Then
                            IsFullLicense = False
                        End If

                        'This is when the Trial has Expired.
                        If Not SettingsAccess.GetSettings().ExpireNoticeForm Then
                            'Reason: Controls the number of days remaining screen.
                            ExpireNoticeScreen()
                        End If


                    End If

                End If

            Else

                TrialActive = True
                TrialNoticeDue = False
                LicenseValid = True
                NoticeRequired = False
                ExpireChecked = False

                If ActivationState = ResourceDecoder.DecryptString(708583817) Then
                    IsFullLicense = True
                End If

            End If

        Catch ex As Exception

            MessageBox.Show(ex.Message, ResourceDecoder.DecryptString(708588028), MessageBoxButtons.OK, MessageBoxIcon.Error)

            AddInAccessor.GetAddIn().Application.ScreenUpdating = True

        End Try

    End Sub

    Private Sub CheckTrialDates(ByVal FileName As String)

    End Sub

    ''' <summary>
    ''' Shows the days-remaining form at most once per calendar day, using a date stored in the INI
    ''' file in a section chosen by ActivationState.
    ''' </summary>
    Private Sub TrialExpireNoticeScreen()

        'This is when the days remaining is displayed on every instance of the program.
        'Reason: Controls the number of days remaining screen.

        Dim TrialExpirationdatetoday As New TrialNoticeForm
        Dim SavedTrialDate As String = Nothing
        ' Today's date converted to text, compared as a string against the stored value, so a
        ' match means the form was already shown today.
        Dim String_Date As String = Date.Today
        Dim File As New IniFile(AppDataPath + ResourceDecoder.DecryptString(708579429))

        If ActivationState = ResourceDecoder.DecryptString(708583817) Then

            SavedTrialDate = File.GetString(ResourceDecoder.DecryptString(708579350), ResourceDecoder.DecryptString(708579372), ResourceDecoder.DecryptString(708601836))

        Else

            SavedTrialDate = File.GetString(ResourceDecoder.DecryptString(708580290), ResourceDecoder.DecryptString(708579372), ResourceDecoder.DecryptString(708601836))

        End If

        ' The date is stored before the form opens, so an error or close afterwards does not bring
        ' the form back the same day.
        If SavedTrialDate <> String_Date Then

            If ActivationState = ResourceDecoder.DecryptString(708583817) Then

                File.WriteString(ResourceDecoder.DecryptString(708579350), ResourceDecoder.DecryptString(708579372), Date.Today)

            Else

                File.WriteString(ResourceDecoder.DecryptString(708580290), ResourceDecoder.DecryptString(708579372), Date.Today)

            End If

            TrialExpirationdatetoday.Show()

        End If

    End Sub

    ''' <summary>
    ''' Shows the expired form at most once per day, reading and writing the same INI section and
    ''' key as TrialExpireNoticeScreen, so showing either form on a given day suppresses the other
    ''' until the next day.
    ''' </summary>
    Private Sub ExpireNoticeScreen()

        'Reason: Controls the number of days remaining screen.
        'The screen called is the Regular Expire Screen

        Dim TrialForm As New ExpireForm
        Dim SavedTrialDate As String = Nothing
        Dim String_Date As String = Date.Today
        Dim File As New IniFile(AppDataPath + ResourceDecoder.DecryptString(708579429))

        If ActivationState = ResourceDecoder.DecryptString(708583817) Then

            SavedTrialDate = File.GetString(ResourceDecoder.DecryptString(708579350), ResourceDecoder.DecryptString(708579372), ResourceDecoder.DecryptString(708601836))

        Else

            SavedTrialDate = File.GetString(ResourceDecoder.DecryptString(708580290), ResourceDecoder.DecryptString(708579372), ResourceDecoder.DecryptString(708601836))

        End If

        ' Any stored text other than today's date, including the GetString default, counts as not
        ' yet shown.
        If SavedTrialDate <> String_Date Then

            If ActivationState = ResourceDecoder.DecryptString(708583817) Then

                File.WriteString(ResourceDecoder.DecryptString(708579350), ResourceDecoder.DecryptString(708579372), Date.Today)

            Else

                File.WriteString(ResourceDecoder.DecryptString(708580290), ResourceDecoder.DecryptString(708579372), Date.Today)

            End If

            TrialForm.Show()

        End If

    End Sub

End Module
