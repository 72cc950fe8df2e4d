' Checks a typed registration code against two master codes, one for the Accounting Edition and
' one for the Basic Edition. On a match, it records the code under the current user's registry key
' and in FRT.INI under the roaming application data folder. When the code switches the edition, it
' also rewrites the edition name and moves the install settings to the new edition's INI section.
' It then closes any open trial notice form and asks the user to restart Word. Load and FormClosed
' set and clear shared entries in myFormLibrary and MenuAction, and they rely on module-level
' state such as myEditionName, myFullProductName, sProgramDir and sInstallDate.
Imports Microsoft.Win32

Public Class EnterRegistrationCode
    ''' <summary>
    ''' The Accounting code is tested first, so if both master codes held the same text, the
    ''' Accounting branch would always win. The text box value is compared as typed with no
    ''' trimming, so a stray space counts as a wrong code.
    ''' </summary>
    Private Sub EnterCodeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnterCodeButton.Click
        Try
            ' Today's date is taken once and stored through ToString, which uses the current
            ' culture's date format.
            Dim dDateToday As Date = Date.Today

            If Me.RegCodeTextBox.Text = myMasterCodeAE Then
                'Registration code is correct for Accounting Edition
                If myEditionName = "Basic Edition" Then
                    'upgrade uid
                    myEditionName = "Accounting Edition"

                    'write to registry
                    Registry.SetValue("HKEY_CURRENT_USER\Software\LanriTra, CPA, LLC\" & myFullProductName, "InstallCode", myMasterCodeAE)
                    ' Edition is written only when the edition changes; entering the code of the
                    ' current edition rewrites InstallCode alone.
                    Registry.SetValue("HKEY_CURRENT_USER\Software\LanriTra, CPA, LLC\" & myFullProductName, "Edition", "Accounting")

                    'copy settings to FRT.INI
                    myAppDataPath = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)

                    Dim myIniFile As IniFile
                    ' Each WriteString call writes its key and flushes immediately, so the keys
                    ' reach the file one at a time.
                    myIniFile = New IniFile(myAppDataPath & "\FRT\FRT.INI")

                    myIniFile.WriteString("AE_Settings", "InstallCode", myMasterCodeAE)
                    myIniFile.WriteString("AE_Settings", "InstallPath", sProgramDir)
                    myIniFile.WriteString("AE_Settings", "InstallDate", sInstallDate)
                    myIniFile.WriteString("AE_Settings", "TrialNoticeDate", dDateToday.ToString)

                    'clear Basic Edition settings
                    myIniFile.WriteString("BE_Settings", "InstallCode", "")
                    myIniFile.WriteString("BE_Settings", "InstallPath", "")
                    myIniFile.WriteString("BE_Settings", "InstallDate", "")
                    myIniFile.WriteString("BE_Settings", "TrialNoticeDate", "")

                    ' Closing here raises FormClosed, which resets the shared form state, but the
                    ' handler still runs on to close the notice form and show the message below.
                    Me.Close()
                ElseIf myEditionName = "Accounting Edition" Then
                    'edition already upgraded

                    'write to registry
                    Registry.SetValue("HKEY_CURRENT_USER\Software\LanriTra, CPA, LLC\" & myFullProductName, "InstallCode", myMasterCodeAE)

                    'copy settings to FRT.INI
                    myAppDataPath = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)

                    Dim myIniFile As IniFile
                    myIniFile = New IniFile(myAppDataPath & "\FRT\FRT.INI")

                    myIniFile.WriteString("AE_Settings", "InstallCode", myMasterCodeAE)
                End If

                'close form if called from trial notice form
                If Not myFormLibrary.myExpireForm Is Nothing Then
                    myFormLibrary.myExpireForm.Close()
                ElseIf Not myFormLibrary.myTrialExpirationNotice Is Nothing Then
                    myFormLibrary.myTrialExpirationNotice.Close()
                End If

                'provide feedback that registration was successful
                MsgBox("   Registration Successful!" & vbCr & vbCr & "Please restart Word so Formula" & vbCr & _
                       "Builder can rebuild the menu")

                Me.Close()
            ElseIf Me.RegCodeTextBox.Text = myMasterCodeBE Then
                'registration code is Basic Edition
                If myEditionName = "Accounting Edition" Then
                    'reset uid - this doesn't seem reasonable
                    myEditionName = "Basic Edition"

                    'write to registry
                    Registry.SetValue("HKEY_CURRENT_USER\Software\LanriTra, CPA, LLC\" & myFullProductName, "InstallCode", myMasterCodeBE)
                    Registry.SetValue("HKEY_CURRENT_USER\Software\LanriTra, CPA, LLC\" & myFullProductName, "Edition", "Basic")

                    'copy settings to FRT.INI
                    myAppDataPath = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)

                    ' A name of "Accounting Edition" moves the settings into BE_Settings and
                    ' blanks AE_Settings; any other name skips all writes but still reports
                    ' success.
                    Dim myIniFile As IniFile
                    myIniFile = New IniFile(myAppDataPath & "\FRT\FRT.INI")

                    myIniFile.WriteString("BE_Settings", "InstallCode", myMasterCodeBE)
                    myIniFile.WriteString("BE_Settings", "InstallPath", sProgramDir)
                    myIniFile.WriteString("BE_Settings", "InstallDate", sInstallDate)
                    myIniFile.WriteString("BE_Settings", "TrialNoticeDate", dDateToday.ToString)

                    'clear Accounting Edition settings
                    myIniFile.WriteString("AE_Settings", "InstallCode", "")
                    myIniFile.WriteString("AE_Settings", "InstallPath", "")
                    myIniFile.WriteString("AE_Settings", "InstallDate", "")
                    myIniFile.WriteString("AE_Settings", "TrialNoticeDate", "")

                    Me.Close()
                ElseIf myEditionName = "Basic Edition" Then
                    'Basic edition already registered

                    'write to registry
                    Registry.SetValue("HKEY_CURRENT_USER\Software\LanriTra, CPA, LLC\" & myFullProductName, "InstallCode", myMasterCodeBE)

                    'copy settings to FRT.INI
                    myAppDataPath = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)

                    Dim myIniFile As IniFile
                    myIniFile = New IniFile(myAppDataPath & "\FRT\FRT.INI")

                    myIniFile.WriteString("BE_Settings", "InstallCode", myMasterCodeBE)
                End If

                If Not myFormLibrary.myExpireForm Is Nothing Then
                    myFormLibrary.myExpireForm.Close()
                ElseIf Not myFormLibrary.myTrialExpirationNotice Is Nothing Then
                    myFormLibrary.myTrialExpirationNotice.Close()
                End If

                MsgBox("   Registration Successful!" & vbCr & vbCr & "Please restart Word so Formula" & vbCr & _
                       "Builder can rebuild the menu")

                Me.Close()
            Else
                'Unsuccessful registration code entry attempt
                MsgBox("Incorrect code - Please Re-Enter")
            End If
        Catch ex As Exception
            ' Registry or INI writes made before the exception are kept, and the form stays open
            ' for another attempt.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub


    ''' <summary>
    ''' This undoes what Load set, so other code sees no registration form and no active form once
    ''' this one closes.
    ''' </summary>
    Private Sub EnterRegistrationCode_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try

            myFormLibrary.myEnterRegistrationCode = Nothing
            MenuAction.FRTFormOpened = False
            myFormLibrary.FRTActiveForm = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub EnterRegistrationCode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Publishing the instance lets other code find or close this open form.
            myFormLibrary.myEnterRegistrationCode = Me

            ' The shared flag and active-form reference stay set until FormClosed clears them.
            MenuAction.FRTFormOpened = True
            myFormLibrary.FRTActiveForm = Me
            Icon = My.Resources.BSLogo
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub


End Class
