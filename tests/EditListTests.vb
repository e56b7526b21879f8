''' <summary>The page's Edit button opens frmEditList on the profile's autocomplete list.</summary>
Public Class EditListTests
    Inherits PageTest

    ''' <summary>
    ''' Looks by name only among the dialog's own top-level controls.
    ''' </summary>
    Private Shared Sub Click(ByVal dialog As Form, ByVal name As String)
        DirectCast(dialog.Controls(name), Button).PerformClick()
    End Sub

    Private Function ClickEdit(ParamArray answers() As Action(Of Form)) As List(Of String)
        Return Answering(Sub() DirectCast(Find("cmdEdit"), Button).PerformClick(), answers)
    End Function

    <Fact>
    Public Sub TheListShowsTheEntriesAndDeleteThenSaveRemovesTheSelectedOne()
        WriteList("ann@corp.com", "bob@gmail.com", "cy@corp.com")
        Dim grid As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic = Nothing
        Dim rows, cols As Integer
        Dim selected As String = Nothing
        ' This answer handles frmEditList itself; deleting and saving happen inside it, while the
        ' form is modal.
        ClickEdit(Sub(dialog)
                      grid = dialog.Controls("grdAutocompleteList")
                      ' Rows counts the header row, so three entries give 4; Cols has one column
                      ' for each of the six list fields.
                      rows = grid.Rows
                      cols = grid.Cols
                      ' Column 2 holds the SMTP address, and the first entry is selected when the
                      ' list opens.
                      selected = grid.Item(grid.RowSel, 2)
                      Click(dialog, "cmdDelete")
                      Click(dialog, "cmdSave")
                      dialog.Close()
                  End Sub)
        Assert.Equal(4, rows)
        Assert.Equal(6, cols)
        Assert.Equal("ann@corp.com", selected)
        Assert.Equal({"bob@gmail.com", "cy@corp.com"}, ListedAddresses())
    End Sub

    <Fact>
    Public Sub ClosingWithUnsavedChangesAsksAndCancelKeepsTheFormAndYesSaves()
        WriteList("ann@corp.com", "bob@gmail.com")
        Dim stillOpen As Boolean
        ' The first Close asks about unsaved changes and is answered Cancel, so the form stays
        ' open; the second Close asks again, and Yes saves the deletion.
        Dim shown = ClickEdit(Sub(dialog)
                                  Click(dialog, "cmdDelete")
                                  dialog.Close()
                                  stillOpen = dialog.Visible
                                  dialog.Close()
                              End Sub,
                              Reply(DialogResult.Cancel),
                              Reply(DialogResult.Yes))
        Assert.True(stillOpen)
        ' Three forms in turn: the list itself, titled Autocomplete List, then the two prompts.
        Assert.Equal({"Autocomplete List", "Autocomplete Manager: There are unsaved changes.  Do you want to save them?", "Autocomplete Manager: There are unsaved changes.  Do you want to save them?"}, shown)
        Assert.Equal({"bob@gmail.com"}, ListedAddresses())
    End Sub
End Class
