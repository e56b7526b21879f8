' Stand-ins for the ComponentOne WinForms controls that the page and frmEditList place, built on
' WinForms' own controls, with only the members that they and their designers use.
Namespace C1.Win.C1Input

    Public Enum VisualStyle
        Office2007Blue
    End Enum

    Public Class C1Button
        Inherits Button

        Public Property VisualStyle As VisualStyle
        Public Property VisualStyleBaseStyle As VisualStyle
    End Class

    Public Class C1TextBox
        Inherits TextBox
        Implements ISupportInitialize

        Public Property TextDetached As Boolean

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace C1.Win.C1SuperTooltip

    Public Class C1SuperLabel
        Inherits Label
    End Class

End Namespace

Namespace C1.Win.C1FlexGrid

    Public Enum ClearFlags
        UserData
    End Enum

    Public Enum FocusRectEnum
        None
    End Enum

    Public Enum VisualStyle
        Office2010Blue
    End Enum

End Namespace

Namespace C1.Win.C1FlexGrid.Classic

    Public Enum SelModeSettings
        flexSelectionByRow
    End Enum

    ''' <summary>
    ''' A read-only grid selected by row. Row 0 is the header row, so data row r is the view's row
    ''' r - 1; AddItem takes a row's cells as one tab-separated string.
    ''' </summary>
    Public Class C1FlexGridClassic
        Inherits DataGridView

        Public Sub New()
            [ReadOnly] = True
            AllowUserToAddRows = False
            AllowUserToDeleteRows = False
            RowHeadersVisible = False
            MultiSelect = False
            MyBase.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End Sub

        Public Property ColumnInfo As String
        Public Property StyleInfo As String
        Public Property ExtendLastCol As Boolean
        Public Property FixedCols As Integer
        Public Property FocusRect As FocusRectEnum
        Public Property GridColorFixed As Color
        Public Property NodeClosedPicture As Image
        Public Property NodeOpenPicture As Image
        Public Property OutlineCol As Integer
        Public Property TreeColor As Color
        Public Property VisualStyle As VisualStyle
        Public Shadows Property SelectionMode As SelModeSettings

        ''' <summary>The number of rows, the header row included.</summary>
        Public Shadows Property Rows As Integer
            Get
                Return MyBase.Rows.Count + 1
            End Get
            Set(ByVal value As Integer)
                While MyBase.Rows.Count > value - 1
                    MyBase.Rows.RemoveAt(MyBase.Rows.Count - 1)
                End While
                If MyBase.Rows.Count < value - 1 Then MyBase.Rows.Add(value - 1 - MyBase.Rows.Count)
            End Set
        End Property

        Public Property Cols As Integer
            Get
                Return Columns.Count
            End Get
            Set(ByVal value As Integer)
                While Columns.Count > value
                    Columns.RemoveAt(Columns.Count - 1)
                End While
                While Columns.Count < value
                    Columns.Add(New Column)
                End While
            End Set
        End Property

        Public ReadOnly Property ColumnCollection(ByVal index As Integer) As Column
            Get
                Return DirectCast(Columns(index), Column)
            End Get
        End Property

        ''' <summary>The selected row, counted with the header row as 0.</summary>
        Public ReadOnly Property RowSel As Integer
            Get
                Return If(SelectedRows.Count > 0, SelectedRows(0).Index, CurrentCellAddress.Y) + 1
            End Get
        End Property

        Default Public Shadows ReadOnly Property Item(ByVal row As Integer, ByVal col As Integer) As Object
            Get
                Return MyBase.Rows(row - 1).Cells(col).Value
            End Get
        End Property

        ''' <summary>This grid keeps no user data beside its cells, so there is nothing to clear.</summary>
        Public Sub Clear(ByVal flags As ClearFlags)
        End Sub

        Public Sub AddItem(ByVal item As String)
            MyBase.Rows.Add(item.Split(ControlChars.Tab))
        End Sub

        Public Sub RemoveItem(ByVal row As Integer)
            MyBase.Rows.RemoveAt(row - 1)
        End Sub

        Public Sub AutoSizeRows()
            AutoResizeRows()
        End Sub
    End Class

    Public Class Column
        Inherits DataGridViewTextBoxColumn

        Public Property Caption As String
            Get
                Return HeaderText
            End Get
            Set(ByVal value As String)
                HeaderText = value
            End Set
        End Property
    End Class

End Namespace
