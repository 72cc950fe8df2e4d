''' <summary>
''' Shows the trial-expired notice and routes the user to buying, entering a registration code or a
''' vendor web page. On load the form records itself in myFormLibrary as both myExpireForm and
''' FRTActiveForm and sets FRTFormOpened, then fills the notice text; closing undoes those three
''' settings, so the two handlers must stay paired. A checkbox stores the user's notice preference
''' in My.Settings. Every handler except CloseButton_Click reports exceptions in a critical message
''' box instead of letting them escape.
''' </summary>
Public Class ExpireForm

    ''' <summary>
    ''' Clears the shared references and open flag set in Load, so other code no longer treats this
    ''' form as open or active once it is gone.
    ''' </summary>
    Private Sub ExpireForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Try

            'set the variable to nothing 
            myFormLibrary.myExpireForm = Nothing

            'setting toggle to false that form is open
            FRTFormOpened = False

            'dereference the type
            myFormLibrary.FRTActiveForm = Nothing

            'setting form icon
            Me.Icon = My.Resources.BSLogo

        Catch ex As Exception

            MsgBox(ex.Message, vbCritical, "Error")

        End Try


    End Sub

    ''' <summary>
    ''' Registration happens before the message is written, so the shared references are already set
    ''' when the notice text is built.
    ''' </summary>
    Private Sub ExpireForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Try

            'setting variable to self
            myFormLibrary.myExpireForm = Me

            'setting toggle to true for form is open
            FRTFormOpened = True

            'setting public variable to another form type
            myFormLibrary.FRTActiveForm = Me

            'writing text to the record
            writeExpireFormMessage()

            'setting focus
            Me.Focus()

        Catch ex As Exception

            MsgBox(ex.Message, vbCritical, "Error")

        End Try

    End Sub
    ''' <summary>
    ''' The message joins myFullProductName, myTrialPeriod and myExpireDate, so with a trial period
    ''' of 30 it reads "expire 30 days after installation or" followed by the expire date.
    ''' </summary>
    Private Sub writeExpireFormMessage()

        Try

            'write the text
            Me.TVExpireTextBox.Text = "This trial version of " & myFullProductName & " was scheduled to expire " & myTrialPeriod & _
                " days after installation or " & myExpireDate & " whichever came first. It has expired.  " & _
                "You may purchase the program by clicking the 'Buy Now' button below. If you " & _
                "already purchased the program, click the red button below to enter the registration code." & _
                "  Thank you for trying " & myFullProductName & "!"

            'set the cursor at the end
            Me.TVExpireTextBox.SelectionStart = Len(Me.TVExpireTextBox.Text) + 1

        Catch ex As Exception

            MsgBox(ex.Message, vbCritical, "Error")

        End Try


    End Sub

    Private Sub NoticeCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NoticeCheckBox.CheckedChanged

        Try

            ' Each change is saved at once, so the preference persists even if the program ends
            ' without saving settings elsewhere.
            If Me.NoticeCheckBox.Checked = True Then

                My.Settings.ExpireNoticeForm = True
                My.Settings.Save()

            Else

                My.Settings.ExpireNoticeForm = False
                My.Settings.Save()

            End If

        Catch ex As Exception

            MsgBox(ex.Message, vbCritical, "Error")


        End Try


    End Sub

    ''' <summary>
    ''' Closing raises FormClosed, which releases the shared references.
    ''' </summary>
    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click

        Me.Close()

    End Sub

    Private Sub EnteRegCodeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnteRegCodeButton.Click

        Try

            ' A new registration form is created on every click and shown modelessly, leaving this
            ' notice open behind it.
            Dim enterRegistrationCodeForm As New EnterRegistrationCode

            enterRegistrationCodeForm.Show()

        Catch ex As Exception

            MsgBox(ex.Message, vbCritical, "Error")

        End Try

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        Try

            Dim url As String = "http://www.addinvendor.example"

            Process.Start(url)

        Catch ex As Exception

            MsgBox(ex.Message, vbCritical, "Error")

        End Try

    End Sub

    Private Sub BuyNowButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuyNowButton.Click

        Try

            ' RegNowBuyURL is handed to the shell, which opens it with the system's default
            ' handler.
            Process.Start(RegNowBuyURL)

        Catch ex As Exception

            MsgBox(ex.Message, vbCritical, "Error")

        End Try

    End Sub

End Class
