''' <summary>
''' About window; it records itself as the active form while open.
''' </summary>
Public Class AboutForm

    Private Sub AboutForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Try
            'Clears the Active Window Form
            MenuAction.FRTFormOpened = False
            ' Pairs with Load: both references are cleared so nothing keeps pointing at a closed
            ' form.
            myFormLibrary.FRTActiveForm = Nothing
            myFormLibrary.myAboutForm = Nothing
        Catch ex As Exception
            ' Throw Error Message
            MsgBox(ex.Message, vbCritical, "Error")
        End Try
    End Sub

    Private Sub AboutForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Registers this instance so other code can reach it; FormClosed sets it back to
            ' Nothing.
            myFormLibrary.myAboutForm = Me

            'Sets the active form to Active Window Form
            MenuAction.FRTFormOpened = True
            myFormLibrary.FRTActiveForm = Me
            'Sets the icon for the Active Window Form 
            Me.Icon = My.Resources.BSLogo
            ' Set Product Name, Edition, Product Version, Web Site and Serial No
            ProdNameLabel.Text = myProductName
            WordEditionLabel.Text = myEditionName
            ' Replaces the designer placeholder text; e.g. "2010" and "3.0.0" give "for Word 2010-
            ' Version 3.0.0".
            WordVersionLabel.Text = "for Word " & myWordVersion & "- Version " & myVersionNumber
            FRTWebSiteLabel.Text = myProdWebSite
            SerialNoLabel.Text = "Serial No.: " & myFRTSerialNo
            'Set the Form Appearance to previously saved settings
            KryptonManager.GlobalPaletteMode = My.Settings.FormAppearance
            'Setting where the form will show up on the screen
            DesktopLocation = New Point(270, 200)
        Catch ex As Exception
            'Thow Error Message
            MsgBox(ex.Message, vbCritical, "Error")
        End Try
    End Sub

    Private Sub FRTWebSiteLabel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FRTWebSiteLabel.Click
        Try
            Dim myLink As String
            myLink = myProdWebSite
            ' If opening the browser fails, the Catch shows the message and Close is skipped, so
            ' the window stays open.
            Diagnostics.Process.Start(myLink)
            Me.Close()
        Catch ex As Exception
            'Throw Error Message
            MsgBox(ex.Message, vbCritical, "Error")
        End Try
    End Sub

    Private Sub BLSWebSiteLabel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BLSWebSiteLabel.Click
        Try
            Dim myLink As String
            ' The target is fixed here and does not follow the label's text.
            myLink = "http://www.publisher.example"
            Diagnostics.Process.Start(myLink)

            Me.Close()
        Catch ex As Exception
            'Throw Error Message
            MsgBox(ex.Message, vbCritical, "Error")
        End Try
    End Sub
    Private Sub ProdNameLabel_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ProdNameLabel.Paint

    End Sub

End Class
