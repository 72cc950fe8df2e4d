''' <summary>
''' Shows the trial notice and, while open, registers itself in shared state as the active form,
''' then clears that state on close so other code can tell whether a form is showing. On load it
''' fills a days-left label and a message built from the shared product name, trial period and
''' expiry date. Its buttons close the form, open the purchase link, open the registration-code form
''' or visit a web site, and its checkbox saves a preference. Each handler catches its own
''' exceptions and reports them in a critical message box.
''' </summary>
Friend Class TrialExpirationNotice
    Private Sub TrialExpirationNotice_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Undoes the three shared values set on load, so other code no longer sees this form
            ' as open.
            myFormLibrary.myTrialExpirationNotice = Nothing
            MenuAction.FRTFormOpened = False
            myFormLibrary.FRTActiveForm = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub TrialExpirationNotice_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try

            ' These three assignments pair with the close handler, which resets the same values.
            myFormLibrary.myTrialExpirationNotice = Me
            MenuAction.FRTFormOpened = True
            myFormLibrary.FRTActiveForm = Me


            CheckTrial()
            TrialVersionTextBox.Text = "Thank you for your interest in " & myFullProductName & ".  This is a trial version and is scheduled to expire " & myTrialPeriod & " days after installation or " & myExpireDate & " whichever comes first. You may purchase the program by clicking the 'Buy Now' button below. If you already purchased the program, click the red button below to enter the registration code.  Thank you for trying " & myFullProductName & "!"

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Writes the label only while the trial is not expired: a DaysLeft of 5 gives "5 days left in
    ''' trial", 1 gives "Last Day", and 0 or less leaves the label as designed.
    ''' </summary>
    Private Sub CheckTrial()
        Try

            If myExpiredTrial = False Then

                If DaysLeft > 1 Then
                    DaysLeftTextBox.Text = DaysLeft & " days left in trial"
                ElseIf DaysLeft = 1 Then
                    DaysLeftTextBox.Text = "Last Day"
                End If

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub BuyNowButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuyNowButton.Click
        Try
            System.Diagnostics.Process.Start(RegNowBuyURL)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub

    Private Sub NoticeCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoticeCheckBox.CheckedChanged

        Try
            ' Each change is saved at once, so the choice persists without needing a later save.
            If NoticeCheckBox.Checked = True Then

                My.Settings.TrialExpireNoticeForm = True
                My.Settings.Save()

            Else
                My.Settings.TrialExpireNoticeForm = False
                My.Settings.Save()

            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    Private Sub EnteRegCodeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnteRegCodeButton.Click
        ' Show is modeless, so this notice stays open alongside the registration form.
        Dim myform As New EnterRegistrationCode
        Try
            myform.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Try
            System.Diagnostics.Process.Start("http://www.vendor-site.example")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
        End Try
    End Sub
End Class
