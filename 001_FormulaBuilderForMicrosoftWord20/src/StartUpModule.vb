' Works out at startup which edition is installed and whether the add-in runs in trial, expired or
' full mode, then shows or hides the ribbon groups to match. setFBVersion must run first: it reads
' the edition from the current user's registry key and appends " Edition", and every later test
' compares against "Accounting Edition". TrialVersionCheck then copies the install data from the
' registry into a per-user FRT.INI under the roaming application data folder, creating that file
' when it is absent, and passes the install date on to TrialVersionInsertFolder. That routine
' computes the days left and, in the trial or expired state, calls one of two notice routines.
' Both notice routines share one per-edition last-shown date in the INI file.
Imports Microsoft.Win32
Imports System.Windows.Forms

Module StartUpModule
    Friend Const myVersionNumber As String = "2.5.0.0"

    Friend Const myProductName As String = "Formula Builder for Microsoft Word"
    ''' <summary>
    ''' Length of the trial in days, counted from the install date.
    ''' </summary>
    Friend Const myTrialPeriod As Double = 30
    ''' <summary>
    ''' Hard cutoff for the trial: once today reaches this date the trial ends whatever the install
    ''' date, as TrialVersionInsertFolder computes it.
    ''' </summary>
    Friend Const myExpireDate As Date = #3/31/2011#
    ''' <summary>
    ''' Set to True by TrialVersionInsertFolder when either limit has passed; nothing in this module
    ''' sets it back.
    ''' </summary>
    Friend myExpiredTrial As Boolean = False
    Friend Const myProdWebSite As String = "http://www.formula-tools.example"
    ''' <summary>
    ''' When the edition's InstallCode from the registry equals its master code,
    ''' TrialVersionInsertFolder switches to full mode with no trial button.
    ''' </summary>
    Friend Const myMasterCodeBE As String = "BE-MASTER-CODE-PLACEHOLDER"
    Friend Const myMasterCodeAE As String = "AE-MASTER-CODE-PLACEHOLDER"

    Friend Const myFullProductName As String = "Formula Builder for Microsoft Word"
    ''' <summary>
    ''' Typed Object, so the registry value is assigned and concatenated late-bound.
    ''' </summary>
    Friend myEditionName As Object = New Object()

    Friend myFRTSerialNo As String = "VELVIVAN-12262010"
    Friend Const myWordVersion As String = "2010"

    Friend myAppDataPath As String
    Friend myINISettings As String

    Friend DaysLeft As Double
    Friend sProgramDir As String
    Friend sInstallDate As String
    ''' <summary>
    ''' These registry values are copied into the INI file. They stay Nothing when the registry key
    ''' is missing, and VB compares Nothing equal to an empty string.
    ''' </summary>
    Friend sInstallCode As String

    Friend myHelpFile As String

    ''' <summary>
    ''' These initialisers read Globals.Ribbons.Ribbon1 when the module is first used, so the ribbon
    ''' must already exist before any member of this module is touched.
    ''' </summary>
    Friend myRibbonGroupFormula As Microsoft.Office.Tools.Ribbon.RibbonGroup = Globals.Ribbons.Ribbon1.FormulaRibbonGroup
    Friend myRibbonGroupTable As Microsoft.Office.Tools.Ribbon.RibbonGroup = Globals.Ribbons.Ribbon1.TableRibbonGroup
    Friend myRibbonGroupTools As Microsoft.Office.Tools.Ribbon.RibbonGroup = Globals.Ribbons.Ribbon1.ToolsRibbonGroup
    Friend myRibbonGroupBuy As Microsoft.Office.Tools.Ribbon.RibbonGroup = Globals.Ribbons.Ribbon1.BuyRibbonGroup
    Friend myRibbonGroupHelp As Microsoft.Office.Tools.Ribbon.RibbonGroup = Globals.Ribbons.Ribbon1.HelpRibbonGroup

    ''' <summary>
    ''' Registry.GetValue returns Nothing only when the key itself is missing; a missing Edition
    ''' value under an existing key gives "N/A". The name is appended to the serial and builds the
    ''' help path before it gains the suffix. For example, "Accounting" gives
    ''' Common\FRT_Accounting_Edition.chm and the edition "Accounting Edition". Call it once,
    ''' because each call appends again.
    ''' </summary>
    Friend Sub setFBVersion()
        If Registry.GetValue("HKEY_CURRENT_USER\Software\LanriTra, CPA, LLC\" & myFullProductName, "Edition", "N/A") IsNot Nothing Then
            myEditionName = Registry.GetValue("HKEY_CURRENT_USER\Software\LanriTra, CPA, LLC\" & myFullProductName, "Edition", "N/A")
        Else
            myEditionName = "Accounting" 'default if not defined in registry
        End If
        myFRTSerialNo = myFRTSerialNo + ("-" & myEditionName)
        myHelpFile = "Common\FRT_" & myEditionName & "_Edition.chm"
        myEditionName = myEditionName + " Edition"
    End Sub

    Friend Sub TrialVersionCheck()
        Dim myFolder, myFRTIni As String
        Dim sINIValue As String
        myFolder = Nothing
        myFRTIni = Nothing

        Try
            ' Each value is read twice, once to test for a missing key and once to assign it. If
            ' the key exists but the value is absent, the field gets "N/A".
            If Registry.GetValue("HKEY_CURRENT_USER\Software\LanriTra, CPA, LLC\" & myFullProductName, "InstallDate", "N/A") IsNot Nothing Then
                sInstallDate = Registry.GetValue("HKEY_CURRENT_USER\Software\LanriTra, CPA, LLC\" & myFullProductName, "InstallDate", "N/A")
            End If
            If Registry.GetValue("HKEY_CURRENT_USER\Software\LanriTra, CPA, LLC\" & myFullProductName, "InstallPath", "N/A") IsNot Nothing Then
                sProgramDir = Registry.GetValue("HKEY_CURRENT_USER\Software\LanriTra, CPA, LLC\" & myFullProductName, "InstallPath", "N/A")
            End If
            If Registry.GetValue("HKEY_CURRENT_USER\Software\LanriTra, CPA, LLC\" & myFullProductName, "InstallCode", "N/A") IsNot Nothing Then
                sInstallCode = Registry.GetValue("HKEY_CURRENT_USER\Software\LanriTra, CPA, LLC\" & myFullProductName, "InstallCode", "N/A")
            End If

            Dim myEditionINI As String 'ini file section name
            ' Only the exact "Accounting Edition" maps to the AE section; any other name,
            ' including "N/A Edition", uses BE.
            If myEditionName = "Accounting Edition" Then
                myEditionINI = "AE"
            Else
                myEditionINI = "BE"
            End If

            'set appdata of OS level
            myAppDataPath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData)
            myFRTIni = myAppDataPath & "\FRT\FRT.INI"
            myFolder = myAppDataPath & "\FRT"
            If Not IO.Directory.Exists(myFolder) Then IO.Directory.CreateDirectory(myFolder)
            Dim myIni As IniFile
            ' Built before the file is checked; it is only read or written in the branch where the
            ' file already exists.
            myIni = New IniFile(myAppDataPath & "\FRT\FRT.INI")
            ' A new file gets both sections with all four keys, but only the current edition's
            ' section is filled from the registry. TrialNoticeDate starts empty, so the first
            ' notice check never matches today.
            If Not IO.File.Exists(myFRTIni) Then
                Dim fsFRTIni As System.IO.FileStream = System.IO.File.Create(myFRTIni)
                If myEditionName = "Accounting Edition" Then
                    AddText(fsFRTIni, "[AE_Settings]")
                    AddText(fsFRTIni, Environment.NewLine & "InstallCode=" & sInstallCode)
                    AddText(fsFRTIni, Environment.NewLine & "InstallPath=" & sProgramDir)
                    AddText(fsFRTIni, Environment.NewLine & "InstallDate=" & sInstallDate)
                    AddText(fsFRTIni, Environment.NewLine & "TrialNoticeDate=")
                    AddText(fsFRTIni, Environment.NewLine)
                    AddText(fsFRTIni, Environment.NewLine & "[BE_Settings]")
                    AddText(fsFRTIni, Environment.NewLine & "InstallCode=")
                    AddText(fsFRTIni, Environment.NewLine & "InstallPath=")
                    AddText(fsFRTIni, Environment.NewLine & "InstallDate=")
                    AddText(fsFRTIni, Environment.NewLine & "TrialNoticeDate=")
                Else
                    AddText(fsFRTIni, "[AE_Settings]")
                    AddText(fsFRTIni, Environment.NewLine & "InstallCode=")
                    AddText(fsFRTIni, Environment.NewLine & "InstallPath=")
                    AddText(fsFRTIni, Environment.NewLine & "InstallDate=")
                    AddText(fsFRTIni, Environment.NewLine & "TrialNoticeDate=")
                    AddText(fsFRTIni, Environment.NewLine)
                    AddText(fsFRTIni, Environment.NewLine & "[BE_Settings]")
                    AddText(fsFRTIni, Environment.NewLine & "InstallCode=" & sInstallCode)
                    AddText(fsFRTIni, Environment.NewLine & "InstallPath=" & sProgramDir)
                    AddText(fsFRTIni, Environment.NewLine & "InstallDate=" & sInstallDate)
                    AddText(fsFRTIni, Environment.NewLine & "TrialNoticeDate=")
                End If
                fsFRTIni.Close()
            Else
                ' For an existing file, only keys that are blank or absent are filled from the
                ' registry, so stored values are not overwritten here.
                sINIValue = myIni.GetString(myEditionINI + "_Settings", "InstallPath", "(none)")
                If sINIValue = "" Or sINIValue = "(none)" Then
                    myIni.WriteString(myEditionINI + "_Settings", "InstallPath", sProgramDir)
                End If
                sINIValue = myIni.GetString(myEditionINI + "_Settings", "InstallDate", "(none)")
                If sINIValue = "" Or sINIValue = "(none)" Then
                    myIni.WriteString(myEditionINI + "_Settings", "InstallDate", sInstallDate)
                End If
                sINIValue = myIni.GetString(myEditionINI + "_Settings", "InstallCode", "(none)")
                If sINIValue = "" Or sINIValue = "(none)" Then
                    myIni.WriteString(myEditionINI + "_Settings", "InstallCode", sInstallCode)
                End If
                ' These fallbacks apply only in this branch and only to the in-memory fields; they
                ' are not written to the INI. A field left Nothing by a missing registry key also
                ' counts as empty.
                If sInstallDate = "" Then
                    sInstallDate = "08/01/2010"
                End If
                If sProgramDir = "" Then
                    sProgramDir = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\FRT"
                End If
            End If

            ' myWordVersion is the constant "2010" and is compared numerically with 2003, so the
            ' insert-folder routine runs; the other routine has an empty body.
            If myWordVersion <> 2003 Then
                TrialVersionInsertFolder(sInstallDate)
            Else
                TrialVersionDontInsertFolder(sInstallDate)
            End If
        Catch ex As Exception
            ' Any failure here is shown in a message box, and screen updating is turned back on
            ' before returning.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Globals.ThisAddIn.Application.ScreenUpdating = True
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Writes the text as UTF-8 bytes at the stream's current position; GetBytes does not emit a
    ''' byte order mark, so the file has none. Errors are shown and swallowed, so the caller goes on
    ''' writing later lines.
    ''' </summary>
    Private Sub AddText(ByVal fs As System.IO.FileStream, ByVal value As String)
        Try
            Dim info As Byte() = New System.Text.UTF8Encoding(True).GetBytes(value)
            fs.Write(info, 0, info.Length)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Globals.ThisAddIn.Application.ScreenUpdating = True
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Empty body: on this path the ribbon visibility is left unchanged.
    ''' </summary>
    Private Sub TrialVersionDontInsertFolder(ByVal myVal As String)
    End Sub
    ''' <summary>
    ''' Sets the mode from two counts: dblDaysLeft is the trial length minus the days since install,
    ''' and dblTotalActual is the days until the expiry constant. The smaller count governs.
    ''' Example: installed 10 days ago gives 20. If expiry is 50 days away, 50 &gt; 20 and DaysLeft
    ''' is 20; if expiry is 5 days away, the else branch sets DaysLeft to 5. Installed 40 days ago
    ''' gives -10, which means expired.
    ''' </summary>
    Private Sub TrialVersionInsertFolder(ByVal myVal As String)
        Dim dtmToday As Date = Date.Today
        Dim dtmTrialStart As Date
        Dim dblTotalActual As Double
        Dim dblDaysLeft As Double
        Dim myMCode As String = ""

        Try
            ' Implicit string-to-date conversion that uses the current culture; an install date
            ' that cannot be parsed throws into the Catch.
            dtmTrialStart = myVal

            Dim tsTrialLength As TimeSpan = dtmToday.Subtract(dtmTrialStart)
            dblDaysLeft = myTrialPeriod - tsTrialLength.TotalDays
            dblTotalActual = myExpireDate.Subtract(dtmToday).TotalDays

            If myEditionName = "Accounting Edition" Then
                myMCode = myMasterCodeAE
            Else
                myMCode = myMasterCodeBE
            End If

            ' A matching master code skips both date checks: all feature groups show, while Buy
            ' and the trial button are hidden.
            If sInstallCode <> myMCode Then 'Show Trial Days Left Button if in TRIAL MODE only
                ' The install-based end comes first, so the install date alone decides between the
                ' trial and expired states.
                If dblTotalActual > dblDaysLeft Then 'Expire Date is still after the trial period, so we are still in trial mode
                    If dblDaysLeft > 0 Then
                        myRibbonGroupFormula.Visible = True 'Enable Formula Tab
                        myRibbonGroupBuy.Visible = True
                        myRibbonGroupHelp.Visible = True

                        If myEditionName = "Accounting Edition" Then 'Enable Table and Tools Tabs if setup as Accounting Edition
                            myRibbonGroupTable.Visible = True 'Enable Table Tab
                            myRibbonGroupTools.Visible = True 'Enable Tools Tab
                        End If
                        DaysLeft = dblDaysLeft
                        'Show form and then Write a new start date for next show
                        If My.Settings.TrialExpireNoticeForm = False Then
                            ' When the My.Settings flag is True the notice is suppressed entirely;
                            ' otherwise the notice routine still limits itself to once per day.
                            Call ShowTrialExpirationNotice()
                        End If
                        Globals.Ribbons.Ribbon1.TrialDaysButton2.Visible = True
                    Else 'Trial window Days has expired
                        ' Expired: Buy stays visible while Formula and Help are hidden. Table and
                        ' Tools are hidden only for Accounting, the only edition that shows them.
                        myExpiredTrial = True
                        myRibbonGroupFormula.Visible = False
                        myRibbonGroupBuy.Visible = True
                        myRibbonGroupHelp.Visible = False
                        If myEditionName = "Accounting Edition" Then
                            myRibbonGroupTable.Visible = False
                            myRibbonGroupTools.Visible = False
                        End If
                        'Show form and then Write a new start date for next show
                        If My.Settings.ExpireNoticeForm = False Then
                            Call ShowExpired()
                        End If
                        Globals.Ribbons.Ribbon1.TrialDaysButton2.Visible = False
                    End If
                Else
                    ' Here the expiry date comes no later than the install-based end, so it alone
                    ' decides: positive days mean trial, otherwise expired.
                    If dblTotalActual > 0 Then 'Actual trial period is being modified
                        DaysLeft = dblTotalActual
                        myRibbonGroupFormula.Visible = True 'Enable Formula Tab
                        myRibbonGroupBuy.Visible = True
                        myRibbonGroupHelp.Visible = True
                        If myEditionName = "Accounting Edition" Then 'Enable Table and Tools Tabs if setup as Accounting Edition
                            myRibbonGroupTable.Visible = True 'Enable Table Tab
                            myRibbonGroupTools.Visible = True 'Enable Tools Tab
                        End If

                        DaysLeft = dblTotalActual
                        'Show form and then Write a new start date for next show
                        If My.Settings.TrialExpireNoticeForm = False Then
                            Call ShowTrialExpirationNotice()
                        End If
                        Globals.Ribbons.Ribbon1.TrialDaysButton2.Visible = True
                    Else 'Trial window Days has expired
                        myExpiredTrial = True
                        myRibbonGroupFormula.Visible = False
                        myRibbonGroupBuy.Visible = True
                        myRibbonGroupHelp.Visible = False
                        If myEditionName = "Accounting Edition" Then
                            myRibbonGroupTable.Visible = False
                            myRibbonGroupTools.Visible = False
                        End If
                        'Show form and then Write a new start date for next show
                        If My.Settings.ExpireNoticeForm = False Then
                            Call ShowExpired()
                        End If
                        Globals.Ribbons.Ribbon1.TrialDaysButton2.Visible = False
                    End If
                End If
            Else
                myRibbonGroupFormula.Visible = True 'Enable Formula Tab
                myRibbonGroupBuy.Visible = False
                myRibbonGroupHelp.Visible = True
                If myEditionName = "Accounting Edition" Then 'Enable Table and Tools Tabs if setup as Accounting Edition
                    myRibbonGroupTable.Visible = True 'Enable Table Tab
                    myRibbonGroupTools.Visible = True 'Enable Tools Tab
                End If
                Globals.Ribbons.Ribbon1.TrialDaysButton2.Visible = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Globals.ThisAddIn.Application.ScreenUpdating = True
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Shows the trial notice at most once per calendar day. It compares the stored TrialNoticeDate
    ''' with today's date as a string; on a mismatch it writes today and then shows the form without
    ''' blocking. ShowExpired uses the same key, so showing either notice suppresses both for the
    ''' rest of that day.
    ''' </summary>
    Private Sub ShowTrialExpirationNotice()
        Dim frmExpire As New TrialExpirationNotice
        Dim sLastRun As String
        sLastRun = Nothing
        ' The date string follows the current culture and the stored value is written the same
        ' way, so the match depends on the culture being the same between runs.
        Dim today As String = Date.Today
        Dim myIniFile = New IniFile(myAppDataPath & "\FRT\FRT.INI")
        If myEditionName = "Accounting Edition" Then
            sLastRun = myIniFile.GetString("AE_Settings", "TrialNoticeDate", "(none)")
        Else
            sLastRun = myIniFile.GetString("BE_Settings", "TrialNoticeDate", "(none)")
        End If
        'Retrieve last run date and if same date, then do not prompt.
        If sLastRun <> today Then
            If myEditionName = "Accounting Edition" Then
                myIniFile.WriteString("AE_Settings", "TrialNoticeDate", Date.Today)
            Else
                myIniFile.WriteString("BE_Settings", "TrialNoticeDate", Date.Today)
            End If

            frmExpire.Show()
        End If

    End Sub
    ''' <summary>
    ''' Uses the same once-per-day gate and shared TrialNoticeDate key as ShowTrialExpirationNotice,
    ''' but opens the expired form.
    ''' </summary>
    Private Sub ShowExpired()
        Dim frmExpired As New ExpireForm
        Dim sLastRun As String
        sLastRun = Nothing
        Dim today As String = Date.Today
        Dim myIniFile = New IniFile(myAppDataPath & "\FRT\FRT.INI")
        If myEditionName = "Accounting Edition" Then
            sLastRun = myIniFile.GetString("AE_Settings", "TrialNoticeDate", "(none)")
        Else
            sLastRun = myIniFile.GetString("BE_Settings", "TrialNoticeDate", "(none)")
        End If
        'Retrieve last run date and if same date, then do not prompt.
        If sLastRun <> today Then
            If myEditionName = "Accounting Edition" Then
                myIniFile.WriteString("AE_Settings", "TrialNoticeDate", Date.Today)
            Else
                myIniFile.WriteString("BE_Settings", "TrialNoticeDate", Date.Today)
            End If
            frmExpired.Show()
        End If
    End Sub
End Module
