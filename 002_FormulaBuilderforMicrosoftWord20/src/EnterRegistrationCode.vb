Imports Microsoft.Win32
Imports System.Environment
Imports System.Security.Cryptography

Public Class EnterRegistrationCode

#Region " Comments "

    '***************************************************************************************************************************
    '*****    This form provides for a means of entering a purchased software registration code    *************************
    '***************************************************************************************************************************

#End Region

#Region " Enter Code Button "

    Private Sub ClickedEnterCodeButton(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles GetEnterCodeButton.Click
        Try
            ' The date written to InstallDate comes from Date.ToString, so its text format follows
            ' the user's regional settings.
            Dim CheckDateString As Date = Date.Today
            If RegCodeTextBox.Text = LicenseModule.FullMarker Then
                ' Starting from the ActiveEmpty state, this path empties ActivationState and
                ' writes the full marker with a cleared ActivationCode to the registry. It then
                ' fills the PurchasedActive section with the marker, InstallPath, OwnerName and
                ' today's date, and blanks all four TrialActive keys.
                If LicenseModule.ActivationState = ActiveEmpty Then
                    LicenseModule.ActivationState = ""
                    Registry.SetValue(FormulaBuilderRegistryKey + LicenseModule.RegistrySubKey, RegCode, LicenseModule.FullMarker)
                    Registry.SetValue(FormulaBuilderRegistryKey + LicenseModule.RegistrySubKey, ActivationCode, "")
                    ' AppDataPath is read from the environment again before each INI write, so the
                    ' file always lands in the current user's roaming folder.
                    LicenseModule.AppDataPath = Environment.GetFolderPath(SpecialFolder.ApplicationData)
                    Dim reg1 As New IniFile(LicenseModule.AppDataPath + IniFilename)
                    reg1.WriteString(PurchasedActive, RegCode, LicenseModule.FullMarker)
                    reg1.WriteString(PurchasedActive, MachineID, LicenseModule.InstallPath)
                    reg1.WriteString(PurchasedActive, AppID, LicenseModule.OwnerName)
                    reg1.WriteString(PurchasedActive, InstallDate, CheckDateString.ToString)
                    reg1.WriteString(TrialActive, RegCode, String.Empty)
                    reg1.WriteString(TrialActive, MachineID, String.Empty)
                    reg1.WriteString(TrialActive, AppID, String.Empty)
                    reg1.WriteString(TrialActive, InstallDate, String.Empty)
                    ' Close does not end the handler. Execution continues to the shared tail,
                    ' which closes an expiry form, shows the thanks message and calls Close again.
                    Me.Close()
                ElseIf LicenseModule.ActivationState = "" Then
                    Registry.SetValue(FormulaBuilderRegistryKey + LicenseModule.RegistrySubKey, RegCode, LicenseModule.FullMarker)
                    LicenseModule.AppDataPath = Environment.GetFolderPath(SpecialFolder.ApplicationData)
                    Dim reg2 As New IniFile(LicenseModule.AppDataPath + IniFilename)
                    reg2.WriteString(PurchasedActive, RegCode, LicenseModule.FullMarker)
                End If
                ' At most one expiry form is closed: myExpireForm takes precedence, and
                ' myTrialExpirationNotice is closed only when myExpireForm is Nothing.
                If myFormLibrary.myExpireForm IsNot Nothing Then
                    myFormLibrary.myExpireForm.Close()
                ElseIf myFormLibrary.myTrialExpirationNotice IsNot Nothing Then
                    myFormLibrary.myTrialExpirationNotice.Close()
                End If
                MsgBox(ThanksForPurchasingSoftware)
                Me.Close()
            ElseIf RegCodeTextBox.Text = LicenseModule.TrialMarker Then
                If LicenseModule.ActivationState = "" Then
                    LicenseModule.ActivationState = ActiveEmpty
                    Registry.SetValue(FormulaBuilderRegistryKey + LicenseModule.RegistrySubKey, RegCode, LicenseModule.TrialMarker)
                    Registry.SetValue(FormulaBuilderRegistryKey + LicenseModule.RegistrySubKey, ActivationCode, "")
                    LicenseModule.AppDataPath = Environment.GetFolderPath(SpecialFolder.ApplicationData)
                    Dim reg3 As New IniFile(LicenseModule.AppDataPath + IniFilename)
                    reg3.WriteString(TrialActive, RegCode, LicenseModule.TrialMarker)
                    reg3.WriteString(TrialActive, MachineID, LicenseModule.InstallPath)
                    reg3.WriteString(TrialActive, AppID, LicenseModule.OwnerName)
                    reg3.WriteString(TrialActive, InstallDate, CheckDateString.ToString)
                    reg3.WriteString(PurchasedActive, RegCode, String.Empty)
                    reg3.WriteString(PurchasedActive, MachineID, String.Empty)
                    reg3.WriteString(PurchasedActive, AppID, String.Empty)
                    reg3.WriteString(PurchasedActive, InstallDate, String.Empty)
                    Me.Close()
                ElseIf LicenseModule.ActivationState = ActiveEmpty Then
                    Registry.SetValue(FormulaBuilderRegistryKey + LicenseModule.RegistrySubKey, RegCode, LicenseModule.TrialMarker)
                    LicenseModule.AppDataPath = Environment.GetFolderPath(SpecialFolder.ApplicationData)
                    Dim reg4 As New IniFile(LicenseModule.AppDataPath + IniFilename)
                    reg4.WriteString(TrialActive, RegCode, LicenseModule.TrialMarker)
                End If
                If myFormLibrary.myExpireForm IsNot Nothing Then
                    myFormLibrary.myExpireForm.Close()
                ElseIf myFormLibrary.myTrialExpirationNotice IsNot Nothing Then
                    myFormLibrary.myTrialExpirationNotice.Close()
                End If
                MsgBox(ThanksForPurchasingSoftware)
                Me.Close()
            Else
                ' Any other text leaves the registry, the INI file and the open form as they were,
                ' so the user can retry.
                MsgBox(CodeIsNotValid)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, myErrMsgBoxTitle)
        End Try
    End Sub

#End Region

#Region " Closed "

    ''' <summary>
    ''' Undoes the three assignments made in Load, so other code no longer sees this form as the
    ''' active or registered one.
    ''' </summary>
    Private Sub FormClosedEventHandlerMethod(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) _
    Handles Me.FormClosed
        Try
            myFormLibrary.myEnterRegistrationCode = Nothing
            MenuAction._reuseOpenForms = False
            myFormLibrary.FRTActiveForm = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, myErrMsgBoxTitle)
        End Try
    End Sub

#End Region

#Region " Enter Code Form Load"

    ''' <summary>
    ''' Registers this instance as both the registration form and the active form, and turns on
    ''' MenuAction._reuseOpenForms until FormClosed reverses all three.
    ''' </summary>
    Private Sub EnterCodeFormLoadEventHandlerMethod(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles Me.Load
        Try
            myFormLibrary.myEnterRegistrationCode = Me
            MenuAction._reuseOpenForms = True
            myFormLibrary.FRTActiveForm = Me
            Me.Icon = Resources2.GetIcon()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, myErrMsgBoxTitle)
        End Try
    End Sub

#End Region

End Class
