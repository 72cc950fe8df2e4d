''' <summary>
''' The form reports where Word's selection sits in a table: the address of a single selected cell
''' and the name of a bookmark that spans the whole table. On load and on each Refresh click it
''' reads the selection and calls DetermineCellAddress for myCellAddress and DetermineTableBMName
''' for myTableBookmarkName and SameTableBMExist. It copies those values into the two text boxes and
''' then clears the shared bookmark values. Loading registers the instance in
''' myFormLibrary.myCellAddressForm and closing clears that slot, while pointer movement over
''' several controls hands focus back to Word.
''' </summary>
Public Class CellAddressForm
    ''' <summary>
    ''' Set once per form instance from the add-in's running Word application; every handler reads
    ''' that application's current selection.
    ''' </summary>
    Private myWordApplication As Microsoft.Office.Interop.Word.Application = Globals.ThisAddIn.Application

    Private Sub myCellAddressFormFormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Try
            ' Clearing the registered reference lets other code see that no cell address form is
            ' open.
            myFormLibrary.myCellAddressForm = Nothing
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub myCellAddressFormLoad(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Registered first, so the open form can be reached through myFormLibrary while the
            ' rest of loading runs.
            myFormLibrary.myCellAddressForm = Me
            Me.Icon = My.Resources.BSLogo
            Me.DesktopLocation = New Point(300, 300)
            ' Outside any table both boxes show N/A and no lookup runs, since DetermineTableBMName
            ' reads Tables(1) of the selection.
            If myWordApplication.Selection.Range.Information(Microsoft.Office.Interop.Word.WdInformation.wdWithInTable) = False Then
                TableNameTextBox.Text = "N/A"
                CellAddressTextBox.Text = "N/A"
            Else
                ' Suspended only in the table branch; it is switched back on after the help setup,
                ' or in the Catch.
                myWordApplication.ScreenUpdating = False
                ' The lookups run only for exactly one cell; a multi-cell selection just shows a
                ' message.
                If myWordApplication.Selection.Cells.Count = 1 Then
                    DetermineCellAddress()
                    DetermineTableBMName()
                    CellAddressTextBox.Text = myCellAddress
                    ' Puts the caret after the last character, so for an address of length 2
                    ' SelectionStart is 3.
                    CellAddressTextBox.SelectionStart = Len(myCellAddress) + 1
                    If SameTableBMExist = True Then
                        TableNameTextBox.Text = myTableBookmarkName
                        ' Reset after copying, so a later table without an enclosing bookmark
                        ' cannot show this stale name.
                        myTableBookmarkName = Nothing
                        SameTableBMExist = False
                    Else
                        TableNameTextBox.Text = "N/A"
                    End If
                Else
                    CellAddressTextBox.Text = "Multiple Cells Selected"
                    TableNameTextBox.Text = "N/A"
                End If
            End If
            ' display cell address form help documentation
            HelpProvider1.HelpNamespace = sProgramDir & "\" & myHelpFile
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.Topic)
            ' F1 then opens this topic from the help file in the program directory.
            HelpProvider1.SetHelpKeyword(Me, "displaycelladdress.html")
            ' Reached on both branches; turning updating on when it was never turned off changes
            ' nothing.
            myWordApplication.ScreenUpdating = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myWordApplication.ScreenUpdating = True
        End Try
        ' Kept in a separate Try, so a palette or activation failure leaves the values already
        ' shown intact.
        Try
            KryptonManager.GlobalPaletteMode = My.Settings.FormAppearance
            ' Gives focus back to Word, so the user can keep editing while the form stays open.
            myWordApplication.Activate()
        Catch ex As Exception
            myWordApplication.ScreenUpdating = True
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub RefreshButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles RefreshButton.Click
        Try
            ' Outside a table both boxes show N/A, as at load.
            If myWordApplication.Selection.Information(Microsoft.Office.Interop.Word.WdInformation.wdWithInTable) = True Then
                If myWordApplication.Selection.Cells.Count = 1 Then
                    myWordApplication.ScreenUpdating = False
                    DetermineCellAddress()
                    CellAddressTextBox.Text = myCellAddress
                    ' Unlike at load, this runs after the address box is filled; each lookup
                    ' writes its own variables, so the order does not change the result.
                    DetermineTableBMName()
                    If SameTableBMExist = True Then
                        TableNameTextBox.Text = myTableBookmarkName
                        myTableBookmarkName = Nothing
                        SameTableBMExist = False
                    Else
                        TableNameTextBox.Text = "N/A"
                    End If
                    CellAddressTextBox.SelectionStart = Len(myCellAddress) + 1
                Else
                    CellAddressTextBox.Text = "Multiple Cells Selected"
                    TableNameTextBox.Text = "N/A"
                End If
            Else
                TableNameTextBox.Text = "N/A"
                CellAddressTextBox.Text = "N/A"
            End If
            myWordApplication.ScreenUpdating = True
            myWordApplication.Activate()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myWordApplication.ScreenUpdating = True
        End Try
    End Sub

    ''' <summary>
    ''' Sets myTableBookmarkName to the name of a bookmark covering the whole table that holds the
    ''' selection (a Table Link name), and SameTableBMExist to True when there is one. Shared, so
    ''' that TableLinkForm finds a table's name the same way.
    ''' </summary>
    Friend Shared Sub DetermineTableBMName()
        Dim myApp As Microsoft.Office.Interop.Word.Application = Globals.ThisAddIn.Application
        Try
            ' Cleared first, so a failed or fruitless search leaves no name from an earlier call.
            myTableBookmarkName = Nothing
            SameTableBMExist = False
            ' Throws when the selection is not in a table; the Catch shows the message and both
            ' values stay cleared.
            Dim myTableRange As Microsoft.Office.Interop.Word.Range = myApp.Selection.Tables(1).Range
            For Each myBookmark As Microsoft.Office.Interop.Word.Bookmark In myApp.ActiveDocument.Bookmarks
                ' InRange is True when the table range lies within the bookmark's range, so a
                ' bookmark covering only one cell does not match.
                If myTableRange.InRange(myBookmark.Range) Then
                    myTableBookmarkName = myBookmark.Name
                    SameTableBMExist = True
                    ' The first match in the document's bookmark order wins, and any later
                    ' enclosing bookmark is ignored.
                    Exit For
                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            myApp.ScreenUpdating = True
        End Try
    End Sub

    Private Sub KryptonPanelMouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonPanel.MouseEnter
        ' Each pointer handler on the panel and the form returns focus to Word, so the form does
        ' not keep keyboard focus away from the document.
        myWordApplication.Activate()
    End Sub

    Private Sub KryptonPanelMouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonPanel.MouseLeave
        myWordApplication.Activate()
    End Sub

    Private Sub KryptonPanelMouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles KryptonPanel.MouseHover
        myWordApplication.Activate()
    End Sub

    Private Sub KryptonHeader1MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        myWordApplication.Activate()
    End Sub

    Private Sub KryptonHeader1MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
        myWordApplication.Activate()
    End Sub

    Private Sub KryptonPanelMouseEnter_2(ByVal sender As Object, ByVal e As System.EventArgs)
        myWordApplication.Activate()
    End Sub

    Private Sub KryptonPanelMouseLeave_2(ByVal sender As Object, ByVal e As System.EventArgs)
        myWordApplication.Activate()
    End Sub

    Private Sub KryptonPanelMouseEnter_3(ByVal sender As Object, ByVal e As System.EventArgs)
        myWordApplication.Activate()
    End Sub

    ''' <summary>
    ''' The table-name box does the same on leave, hover and enter, so reading the name does not
    ''' move focus into the form.
    ''' </summary>
    Private Sub TableNameTextBoxMouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TableNameTextBox.MouseLeave
        myWordApplication.Activate()
    End Sub

    Private Sub TableNameTextBoxMouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles TableNameTextBox.MouseHover
        myWordApplication.Activate()
    End Sub

    Private Sub TableNameTextBoxMouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TableNameTextBox.MouseEnter
        myWordApplication.Activate()
    End Sub
End Class
