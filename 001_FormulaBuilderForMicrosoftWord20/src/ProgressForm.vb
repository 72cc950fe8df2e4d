''' <summary>
''' Progress window of the conversion to text and of Formula Plus Paste; the callers set and advance
''' ProgressBar1. While it is shown its bar is also myFormLibrary.myProgressBar, which
''' myPreCalcProcedure advances.
''' </summary>
Public Class ProgressForm

    Private Sub ProgressForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        myFormLibrary.myProgressBar = ProgressBar1
    End Sub

    Private Sub ProgressForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        myFormLibrary.myProgressBar = Nothing
    End Sub

End Class
