' Shows the expired-trial notice and offers ways to register or buy. Load publishes the form into
' shared myFormLibrary fields and sets MenuAction._reuseOpenForms to True. FormClosed clears those
' same fields and resets the flag, so other code sees this form as active only while it is open.
' Every handler catches exceptions and reports them in a critical message box instead of letting
' them propagate.
Imports System.Windows.Forms

Public Class ExpireForm

    Private Sub ExpireForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Try
            ' Reverses each assignment made on load, so myFormLibrary no longer holds a reference
            ' to the closed form.
            myFormLibrary.myExpireForm = Nothing
            MenuAction._reuseOpenForms = False
            myFormLibrary.FRTActiveForm = Nothing
            Me.Icon = Resources2.GetIcon()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub ExpireForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            myFormLibrary.myExpireForm = Me
            MenuAction._reuseOpenForms = True
            myFormLibrary.FRTActiveForm = Me

            ' LoadValues catches its own errors, so Focus still runs if building the text fails.
            LoadValues()
            Me.Focus()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub LoadValues()

        Try
            ' Composes the notice from LicenseModule values, with RegistrySubKey used as the
            ' displayed name; CStr turns ExpiryDate into text in the current culture's date
            ' format.
            Me.TVExpireTextBox.Text = "Trial Period Expired" & vbCrLf & "Your " & LicenseModule.RegistrySubKey & " Trial Period of " & _
                                    CStr(LicenseModule.TrialDays) & " days has Expired on " & CStr(LicenseModule.ExpiryDate) & "." & vbCrLf & "Thank you for trying " & _
                                    LicenseModule.RegistrySubKey & "." & vbCrLf

            ' Puts the caret at the end of the text so that nothing appears selected; TextBox
            ' clamps a start position past the text length to the end.
            Me.TVExpireTextBox.SelectionStart = Len(Me.TVExpireTextBox.Text) + 1
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub NoticeCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NoticeCheckBox.CheckedChanged
        Try
            ' Each change is saved immediately, so the ExpireNoticeForm choice persists without
            ' any further step.
            If Me.NoticeCheckBox.Checked Then
                SettingsAccess.GetSettings().ExpireNoticeForm = True
                SettingsAccess.GetSettings().Save()
            Else
                SettingsAccess.GetSettings().ExpireNoticeForm = False
                SettingsAccess.GetSettings().Save()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub


    Private Sub CloseButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    Private Sub EnteRegCodeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnteRegCodeButton.Click
        Try

            ' Each click creates and shows a new modeless instance, so repeated clicks open
            ' several registration forms.
            Dim EnterRegistrationCodeForm As New EnterRegistrationCode
            EnterRegistrationCodeForm.Show()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try
            'open link 
            System.Diagnostics.Process.Start("https://shop.example/buy")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub BuyNowButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuyNowButton.Click
        Try
            ' Process.Start opens InstallPath with whatever handler the system associates with it.
            System.Diagnostics.Process.Start(TableFormulaModule.InstallPath)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub
End Class
