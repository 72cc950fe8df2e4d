''' <summary>
''' Shows a modal choice between replacing, inserting and cancelling, and reports it as a
''' DialogResult: Replace gives Yes, Insert gives No, Cancel gives Cancel. On load the form
''' registers itself in myFormLibrary.myInsertWarning and clears TopMost on the formula builder form
''' so it doesn't stay in front of this one. Closing undoes both.
''' </summary>
Public Class InsertWarning

    Private Sub Insert_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Insert_Button.Click
        ' Insert maps to No, so a caller must read Yes as replace and No as insert.
        Me.DialogResult = Windows.Forms.DialogResult.No
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Replace_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Replace_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub

    Private Sub InsertWarning_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        myFormLibrary.myInsertWarning = Nothing
        myFormLibrary.myFormulaBuilderForm.TopMost = True
    End Sub

    Private Sub InsertWarning_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        myFormLibrary.myInsertWarning = Me
        myFormLibrary.myFormulaBuilderForm.TopMost = False
    End Sub
End Class
