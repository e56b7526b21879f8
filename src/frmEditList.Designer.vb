<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditList
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditList))
        Me.grdAutocompleteList = New C1.Win.C1FlexGrid.Classic.C1FlexGridClassic()
        Me.cmdEdit = New C1.Win.C1Input.C1Button()
        Me.cmdDelete = New C1.Win.C1Input.C1Button()
        Me.lblAutocompleteList = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.lblInstructions1 = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.lblInstructions2 = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.cmdExit = New C1.Win.C1Input.C1Button()
        Me.cmdSave = New C1.Win.C1Input.C1Button()
        Me.C1SuperLabel1 = New C1.Win.C1SuperTooltip.C1SuperLabel()
        CType(Me.grdAutocompleteList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdAutocompleteList
        '
        Me.grdAutocompleteList.Cols = 6
        Me.grdAutocompleteList.ColumnInfo = resources.GetString("grdAutocompleteList.ColumnInfo")
        Me.grdAutocompleteList.ExtendLastCol = True
        Me.grdAutocompleteList.FixedCols = 0
        Me.grdAutocompleteList.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.grdAutocompleteList.GridColorFixed = System.Drawing.SystemColors.ControlDark
        Me.grdAutocompleteList.Location = New System.Drawing.Point(16, 40)
        Me.grdAutocompleteList.Name = "grdAutocompleteList"
        Me.grdAutocompleteList.NodeClosedPicture = Nothing
        Me.grdAutocompleteList.NodeOpenPicture = Nothing
        Me.grdAutocompleteList.OutlineCol = -1
        Me.grdAutocompleteList.SelectionMode = C1.Win.C1FlexGrid.Classic.SelModeSettings.flexSelectionByRow
        Me.grdAutocompleteList.Size = New System.Drawing.Size(684, 340)
        Me.grdAutocompleteList.StyleInfo = resources.GetString("grdAutocompleteList.StyleInfo")
        Me.grdAutocompleteList.TabIndex = 6
        Me.grdAutocompleteList.TreeColor = System.Drawing.Color.DarkGray
        Me.grdAutocompleteList.VisualStyle = C1.Win.C1FlexGrid.VisualStyle.Office2010Blue
        '
        'cmdEdit
        '
        Me.cmdEdit.Location = New System.Drawing.Point(519, 392)
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.Size = New System.Drawing.Size(86, 22)
        Me.cmdEdit.TabIndex = 10
        Me.cmdEdit.Text = "&Edit"
        Me.cmdEdit.UseVisualStyleBackColor = True
        Me.cmdEdit.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(427, 392)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(86, 22)
        Me.cmdDelete.TabIndex = 9
        Me.cmdDelete.Text = "&Delete"
        Me.cmdDelete.UseVisualStyleBackColor = True
        Me.cmdDelete.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'lblAutocompleteList
        '
        Me.lblAutocompleteList.Location = New System.Drawing.Point(15, 14)
        Me.lblAutocompleteList.Name = "lblAutocompleteList"
        Me.lblAutocompleteList.Size = New System.Drawing.Size(174, 18)
        Me.lblAutocompleteList.TabIndex = 11
        Me.lblAutocompleteList.Text = "Autocomplete List:"
        Me.lblAutocompleteList.UseMnemonic = True
        '
        'lblInstructions1
        '
        Me.lblInstructions1.Location = New System.Drawing.Point(15, 394)
        Me.lblInstructions1.Name = "lblInstructions1"
        Me.lblInstructions1.Size = New System.Drawing.Size(223, 18)
        Me.lblInstructions1.TabIndex = 12
        Me.lblInstructions1.Text = "Double click any row to edit that entry"
        Me.lblInstructions1.UseMnemonic = True
        '
        'lblInstructions2
        '
        Me.lblInstructions2.Location = New System.Drawing.Point(15, 415)
        Me.lblInstructions2.Name = "lblInstructions2"
        Me.lblInstructions2.Size = New System.Drawing.Size(258, 18)
        Me.lblInstructions2.TabIndex = 13
        Me.lblInstructions2.Text = "Hold the CTRL key down to select multiple rows"
        Me.lblInstructions2.UseMnemonic = True
        '
        'cmdExit
        '
        Me.cmdExit.Location = New System.Drawing.Point(610, 440)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(86, 22)
        Me.cmdExit.TabIndex = 15
        Me.cmdExit.Text = "E&xit"
        Me.cmdExit.UseVisualStyleBackColor = True
        Me.cmdExit.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(611, 392)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(86, 22)
        Me.cmdSave.TabIndex = 16
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        Me.cmdSave.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'C1SuperLabel1
        '
        Me.C1SuperLabel1.Location = New System.Drawing.Point(15, 434)
        Me.C1SuperLabel1.Name = "C1SuperLabel1"
        Me.C1SuperLabel1.Size = New System.Drawing.Size(258, 18)
        Me.C1SuperLabel1.TabIndex = 17
        Me.C1SuperLabel1.Text = "Click on any column header to sort by that column"
        Me.C1SuperLabel1.UseMnemonic = True
        '
        'frmEditList
        '
        Me.AcceptButton = Me.cmdExit
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(715, 478)
        Me.Controls.Add(Me.C1SuperLabel1)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.lblInstructions2)
        Me.Controls.Add(Me.lblInstructions1)
        Me.Controls.Add(Me.lblAutocompleteList)
        Me.Controls.Add(Me.cmdEdit)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.grdAutocompleteList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmEditList"
        Me.Text = "Autocomplete List"
        CType(Me.grdAutocompleteList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdAutocompleteList As C1.Win.C1FlexGrid.Classic.C1FlexGridClassic
    Friend WithEvents cmdEdit As C1.Win.C1Input.C1Button
    Friend WithEvents cmdDelete As C1.Win.C1Input.C1Button
    Friend WithEvents lblAutocompleteList As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents lblInstructions1 As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents lblInstructions2 As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents cmdExit As C1.Win.C1Input.C1Button
    Friend WithEvents cmdSave As C1.Win.C1Input.C1Button
    Friend WithEvents C1SuperLabel1 As C1.Win.C1SuperTooltip.C1SuperLabel
End Class
