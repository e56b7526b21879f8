' Lists the Outlook autocomplete (nickname) entries so the user can delete some and save the
' result. The caller must set OutlookApplication before the form loads, because Load reads it to
' open a Redemption RDO session on Outlook's MAPI namespace. Load keeps the session's nickname
' collection, builds the grid, then fills it. Delete finds the selected row's entry by rebuilding
' that row's text and comparing it with EntryText for each entry. The enabled state of the save
' button marks unsaved changes: delete sets it, save clears it, and closing checks it.
Imports ElnetoShared

Public Class frmEditList
#Region "Class Level"

    ''' <summary>
    ''' Must be assigned before Load runs. If it is Nothing, GetNamespace raises an error, and
    ''' Load's handler reports it instead of filling the grid.
    ''' </summary>
    Private m_olApp As Microsoft.Office.Interop.Outlook.Application

    Public Property OutlookApplication() As Microsoft.Office.Interop.Outlook.Application
        Get
            OutlookApplication = m_olApp
        End Get
        Set(value As Microsoft.Office.Interop.Outlook.Application)
            m_olApp = value
        End Set
    End Property

    ''' <summary>
    ''' Set once in Load and shared by FillGrid, cmdDelete_Click and cmdSave_Click. Deletions are
    ''' made on this collection, and its Save in cmdSave_Click writes them.
    ''' </summary>
    Private m_RDONickNames As Redemption.RDONicknames

#End Region
#Region "Module Level"

    ''' <summary>
    ''' initializes grid
    ''' </summary>
    Private Sub InitializeGrid()
        With grdAutocompleteList
            ' Clearing the data and setting Rows to 1 leaves only the header row, so the data rows
            ' that FillGrid adds start at index 1.
            .Clear(C1.Win.C1FlexGrid.ClearFlags.UserData)

            .Rows = 1
            ' Six columns, in the same order as the six fields that EntryText joins.
            .Cols = 6

            .ColumnCollection(0).Name = "Name"
            .ColumnCollection(0).Visible = True
            .ColumnCollection(0).Width = 100
            .ColumnCollection(0).Caption = "Name"

            .ColumnCollection(1).Name = "DisplayAs"
            .ColumnCollection(1).Visible = True
            .ColumnCollection(1).Width = 100
            .ColumnCollection(1).Caption = "Display As"

            .ColumnCollection(2).Name = "SMTPAddress"
            .ColumnCollection(2).Visible = True
            .ColumnCollection(2).Width = 100
            .ColumnCollection(2).Caption = "SMTP Address"

            .ColumnCollection(3).Name = "Weight"
            .ColumnCollection(3).Visible = True
            .ColumnCollection(3).Width = 50
            .ColumnCollection(3).Caption = "Weight"

            .ColumnCollection(4).Name = "AddressType"
            .ColumnCollection(4).Visible = True
            .ColumnCollection(4).Width = 50
            .ColumnCollection(4).Caption = "Address Type"

            .ColumnCollection(5).Name = "Address"
            .ColumnCollection(5).Visible = True
            .ColumnCollection(5).Width = 50
            .ColumnCollection(5).Caption = "Address"

            .ExtendLastCol = True
        End With
    End Sub

    ''' <summary>
    ''' An entry's six fields, tab-separated, in the grid's column order
    ''' </summary>
    Private Function EntryText(ByVal nameEntry As Redemption.RDONickName) As String
        ' AddItem puts each tab-separated field in its own column, so this field order has to
        ' match columns 0 to 5. cmdDelete_Click rebuilds the same string from the cells, so the
        ' two can be compared. For example, a Weight of 5 becomes the text "5" in the fourth
        ' field.
        Return nameEntry.Name & vbTab & nameEntry.DisplayAs & vbTab & nameEntry.SMTPAddress & vbTab & nameEntry.Weight & vbTab & nameEntry.AddressType & vbTab & nameEntry.Address
    End Function

    ''' <summary>
    ''' Fills grid with the autocomplete entries
    ''' </summary>
    Private Sub FillGrid()
        On Error GoTo lError

        Dim i As Int32
        Dim nameEntry As Redemption.RDONickName
        ' The RDO collection is indexed from 1 to Count. An empty collection adds no rows, so Rows
        ' stays 1 and the edit and delete buttons are disabled below.
        For i = 1 To m_RDONickNames.Count
            nameEntry = m_RDONickNames.Item(i)
            Dim entry As String
            entry = EntryText(nameEntry)
            grdAutocompleteList.AddItem(entry)
            nameEntry = Nothing
        Next

        grdAutocompleteList.AutoSizeRows()

        grdAutocompleteList.Refresh()

        'Enable edit & delete button if there's data in the grid
        If grdAutocompleteList.Rows > 1 Then
            cmdEdit.Enabled = True
            cmdDelete.Enabled = True
        Else
            cmdEdit.Enabled = False
            cmdDelete.Enabled = False
        End If

        Return

' An error stops the loop partway, and rows that were already added stay in the grid.
lError:
        Dim message As String = "Error occurred.  Reason: " + Err.Description
        CYSUtil.YSUtil_MsgBox(message, MsgBoxResult.Ok, "AutocompleteManager.AutocompleteManagerProp.FillGrid")

    End Sub

#End Region

#Region "Private Events"

    ''' <summary>
    ''' Exits the form
    ''' </summary>
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Asks about unsaved changes when form closes
    ''' </summary>
    Private Sub frmEditList_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Yes saves and then lets the form close, Cancel keeps it open, and No closes it without
        ' saving.
        If cmdSave.Enabled Then
            Dim response As MsgBoxResult = MsgBox("There are unsaved changes.  Do you want to save them?", MsgBoxStyle.YesNoCancel, "Autocomplete Manager")
            If response = MsgBoxResult.Yes Then cmdSave_Click(sender, e)
            If response = MsgBoxResult.Cancel Then e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Fills grid on form load
    ''' </summary>
    Private Sub frmEditList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo lError

        CYSUtil.YSUtil_SetTheme(Me)

        Dim OlNamespace As Microsoft.Office.Interop.Outlook.NameSpace

        OlNamespace = m_olApp.GetNamespace("MAPI")

        Dim rdoS As Redemption.RDOSession = CreateObject("SSOutlook.SSRDOSession")
        ' Passing the namespace's MAPIOBJECT lets the RDO session work on the same MAPI session
        ' that Outlook already has.
        rdoS.MAPIOBJECT = OlNamespace.MAPIOBJECT

        m_RDONickNames = rdoS.GetNicknames()

        InitializeGrid()

        FillGrid()

        ' Filling the grid is not a change, so there is nothing to save yet.
        cmdSave.Enabled = False

        ' Only the local references are released; m_RDONickNames keeps the collection in use.
        rdoS = Nothing
        OlNamespace = Nothing

        Exit Sub

lError:
        Dim message As String = "Error occurred.  Reason: " + Err.Description
        CYSUtil.YSUtil_MsgBox(message, MsgBoxResult.Ok, "AutocompleteManagerProp.frmEditList.Load")

    End Sub

    ''' <summary>
    ''' Deletes the selected entry
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        On Error GoTo lError

        Dim idx As Int32
        Dim nameEntry As Redemption.RDONickName
        ' Only the row at RowSel is used. The grid may be sorted and entries may share an address,
        ' so the entry is matched by all six cells of the row, which FillGrid wrote from EntryText.
        Dim RowVal As String = grdAutocompleteList.Item(grdAutocompleteList.RowSel, 0)
        ' This joins cells 0 to 5 with tabs, matching EntryText. The delete button is disabled
        ' when the grid has no data rows, so RowSel points to a data row.
        For idx = 1 To 5
            RowVal = RowVal & vbTab & grdAutocompleteList.Item(grdAutocompleteList.RowSel, idx)
        Next

        ' The walk runs from the highest index down and stops at the first match.
        For idx = m_RDONickNames.Count To 1 Step -1
            ' When two entries match in all six fields, the one with the higher index is deleted,
            ' and only the selected grid row is removed.
            nameEntry = m_RDONickNames.Item(idx)
            Dim entry As String = EntryText(nameEntry)

            If entry = RowVal Then
                nameEntry.Delete()
                ' The grid row is removed only with its entry.
                grdAutocompleteList.RemoveItem(grdAutocompleteList.RowSel)
                cmdSave.Enabled = True
                Exit For
            End If
        Next

        cmdSave.Enabled = True

        Exit Sub

lError:
        Dim message As String = "Error occurred.  Reason: " + Err.Description
        CYSUtil.YSUtil_MsgBox(message, MsgBoxResult.Ok, "AutocompleteManagerProp.cmdDelete_Click")

    End Sub

    ''' <summary>
    ''' Handles the save button
    ''' </summary>
    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        On Error GoTo lError
        ' Writes the collection's pending changes, including entries removed in cmdDelete_Click.
        m_RDONickNames.Save()
        cmdSave.Enabled = False

        Exit Sub

lError:
        ' Err.Description is captured once so that both messages below show the same reason.
        Dim strError As String = Err.Description

        Dim message As String = "Error occurred.  Reason: " + strError
        CYSUtil.YSUtil_MsgBox(message, MsgBoxResult.Ok, "AutocompleteManagerProp.cmdSave_Click")

        MsgBox("Error occurred while saving.  Reason: " + strError, MsgBoxStyle.OkOnly, "Autocomplete Manager")

    End Sub
#End Region
End Class
