<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UC1
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.frameOptions = New System.Windows.Forms.GroupBox()
        Me.frameCleanNow = New System.Windows.Forms.GroupBox()
        Me.cmdCleanNow = New C1.Win.C1Input.C1Button()
        Me.lblCleanNow = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.C1SuperLabel1 = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.txtCleanEveryN = New C1.Win.C1Input.C1TextBox()
        Me.frameImport = New System.Windows.Forms.GroupBox()
        Me.cmdImport = New C1.Win.C1Input.C1Button()
        Me.lblImport = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.frameEdit = New System.Windows.Forms.GroupBox()
        Me.cmdEdit = New C1.Win.C1Input.C1Button()
        Me.lblEdit = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.chkAutomaticallyRemoveBouncesWanted = New System.Windows.Forms.CheckBox()
        Me.txtAllowableDomains = New C1.Win.C1Input.C1TextBox()
        Me.lblAllowableDomains = New C1.Win.C1SuperTooltip.C1SuperLabel()
        Me.chkOnlyCleanExternalAddressesWanted = New System.Windows.Forms.CheckBox()
        Me.chkScheduleWanted = New System.Windows.Forms.CheckBox()
        Me.openFileDialogToImport = New System.Windows.Forms.OpenFileDialog()
        Me.frameOptions.SuspendLayout()
        Me.frameCleanNow.SuspendLayout()
        CType(Me.txtCleanEveryN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frameImport.SuspendLayout()
        Me.frameEdit.SuspendLayout()
        CType(Me.txtAllowableDomains, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'frameOptions
        '
        Me.frameOptions.Controls.Add(Me.frameCleanNow)
        Me.frameOptions.Controls.Add(Me.C1SuperLabel1)
        Me.frameOptions.Controls.Add(Me.txtCleanEveryN)
        Me.frameOptions.Controls.Add(Me.frameImport)
        Me.frameOptions.Controls.Add(Me.frameEdit)
        Me.frameOptions.Controls.Add(Me.chkAutomaticallyRemoveBouncesWanted)
        Me.frameOptions.Controls.Add(Me.txtAllowableDomains)
        Me.frameOptions.Controls.Add(Me.lblAllowableDomains)
        Me.frameOptions.Controls.Add(Me.chkOnlyCleanExternalAddressesWanted)
        Me.frameOptions.Controls.Add(Me.chkScheduleWanted)
        Me.frameOptions.Location = New System.Drawing.Point(8, 11)
        Me.frameOptions.Name = "frameOptions"
        Me.frameOptions.Size = New System.Drawing.Size(462, 375)
        Me.frameOptions.TabIndex = 5
        Me.frameOptions.TabStop = False
        Me.frameOptions.Text = "Options"
        '
        'frameCleanNow
        '
        Me.frameCleanNow.Controls.Add(Me.cmdCleanNow)
        Me.frameCleanNow.Controls.Add(Me.lblCleanNow)
        Me.frameCleanNow.Location = New System.Drawing.Point(16, 150)
        Me.frameCleanNow.Name = "frameCleanNow"
        Me.frameCleanNow.Size = New System.Drawing.Size(419, 63)
        Me.frameCleanNow.TabIndex = 10
        Me.frameCleanNow.TabStop = False
        Me.frameCleanNow.Text = "Clean Now"
        '
        'cmdCleanNow
        '
        Me.cmdCleanNow.Location = New System.Drawing.Point(253, 19)
        Me.cmdCleanNow.Name = "cmdCleanNow"
        Me.cmdCleanNow.Size = New System.Drawing.Size(136, 23)
        Me.cmdCleanNow.TabIndex = 5
        Me.cmdCleanNow.Text = "Clean..."
        Me.cmdCleanNow.UseVisualStyleBackColor = True
        Me.cmdCleanNow.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        Me.cmdCleanNow.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'lblCleanNow
        '
        Me.lblCleanNow.Location = New System.Drawing.Point(15, 18)
        Me.lblCleanNow.Name = "lblCleanNow"
        Me.lblCleanNow.Size = New System.Drawing.Size(223, 36)
        Me.lblCleanNow.TabIndex = 4
        Me.lblCleanNow.Text = "Clean out the names in your autocomplete list:"
        Me.lblCleanNow.UseMnemonic = True
        '
        'C1SuperLabel1
        '
        Me.C1SuperLabel1.Location = New System.Drawing.Point(385, 22)
        Me.C1SuperLabel1.Name = "C1SuperLabel1"
        Me.C1SuperLabel1.Size = New System.Drawing.Size(49, 23)
        Me.C1SuperLabel1.TabIndex = 9
        Me.C1SuperLabel1.Text = "days"
        Me.C1SuperLabel1.UseMnemonic = True
        '
        'txtCleanEveryN
        '
        Me.txtCleanEveryN.Location = New System.Drawing.Point(342, 21)
        Me.txtCleanEveryN.Name = "txtCleanEveryN"
        Me.txtCleanEveryN.Size = New System.Drawing.Size(39, 20)
        Me.txtCleanEveryN.TabIndex = 8
        Me.txtCleanEveryN.Tag = Nothing
        Me.txtCleanEveryN.TextDetached = True
        '
        'frameImport
        '
        Me.frameImport.Controls.Add(Me.cmdImport)
        Me.frameImport.Controls.Add(Me.lblImport)
        Me.frameImport.Location = New System.Drawing.Point(16, 223)
        Me.frameImport.Name = "frameImport"
        Me.frameImport.Size = New System.Drawing.Size(419, 75)
        Me.frameImport.TabIndex = 6
        Me.frameImport.TabStop = False
        Me.frameImport.Text = "Import"
        '
        'cmdImport
        '
        Me.cmdImport.Location = New System.Drawing.Point(253, 26)
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.Size = New System.Drawing.Size(136, 23)
        Me.cmdImport.TabIndex = 5
        Me.cmdImport.Text = "Import..."
        Me.cmdImport.UseVisualStyleBackColor = True
        Me.cmdImport.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        Me.cmdImport.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'lblImport
        '
        Me.lblImport.Location = New System.Drawing.Point(15, 18)
        Me.lblImport.Name = "lblImport"
        Me.lblImport.Size = New System.Drawing.Size(222, 49)
        Me.lblImport.TabIndex = 4
        Me.lblImport.Text = "Import an NK2 file from another source to quickly fill up your autocomplete cache:" &
    ""
        Me.lblImport.UseMnemonic = True
        '
        'frameEdit
        '
        Me.frameEdit.Controls.Add(Me.cmdEdit)
        Me.frameEdit.Controls.Add(Me.lblEdit)
        Me.frameEdit.Location = New System.Drawing.Point(16, 307)
        Me.frameEdit.Name = "frameEdit"
        Me.frameEdit.Size = New System.Drawing.Size(419, 63)
        Me.frameEdit.TabIndex = 7
        Me.frameEdit.TabStop = False
        Me.frameEdit.Text = "Edit"
        '
        'cmdEdit
        '
        Me.cmdEdit.Location = New System.Drawing.Point(253, 19)
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.Size = New System.Drawing.Size(136, 23)
        Me.cmdEdit.TabIndex = 5
        Me.cmdEdit.Text = "&Edit..."
        Me.cmdEdit.UseVisualStyleBackColor = True
        Me.cmdEdit.VisualStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        Me.cmdEdit.VisualStyleBaseStyle = C1.Win.C1Input.VisualStyle.Office2007Blue
        '
        'lblEdit
        '
        Me.lblEdit.Location = New System.Drawing.Point(15, 18)
        Me.lblEdit.Name = "lblEdit"
        Me.lblEdit.Size = New System.Drawing.Size(223, 36)
        Me.lblEdit.TabIndex = 4
        Me.lblEdit.Text = "Edit the names in your autocomplete cache:"
        Me.lblEdit.UseMnemonic = True
        '
        'chkAutomaticallyRemoveBouncesWanted
        '
        Me.chkAutomaticallyRemoveBouncesWanted.AutoSize = True
        Me.chkAutomaticallyRemoveBouncesWanted.Location = New System.Drawing.Point(16, 120)
        Me.chkAutomaticallyRemoveBouncesWanted.Name = "chkAutomaticallyRemoveBouncesWanted"
        Me.chkAutomaticallyRemoveBouncesWanted.Size = New System.Drawing.Size(319, 17)
        Me.chkAutomaticallyRemoveBouncesWanted.TabIndex = 5
        Me.chkAutomaticallyRemoveBouncesWanted.Text = "Automatically remove email addresses from emails that bounce"
        Me.chkAutomaticallyRemoveBouncesWanted.UseVisualStyleBackColor = True
        Me.chkAutomaticallyRemoveBouncesWanted.Visible = False
        '
        'txtAllowableDomains
        '
        Me.txtAllowableDomains.Location = New System.Drawing.Point(148, 84)
        Me.txtAllowableDomains.Name = "txtAllowableDomains"
        Me.txtAllowableDomains.Size = New System.Drawing.Size(288, 20)
        Me.txtAllowableDomains.TabIndex = 4
        Me.txtAllowableDomains.Tag = Nothing
        Me.txtAllowableDomains.TextDetached = True
        '
        'lblAllowableDomains
        '
        Me.lblAllowableDomains.Location = New System.Drawing.Point(44, 84)
        Me.lblAllowableDomains.Name = "lblAllowableDomains"
        Me.lblAllowableDomains.Size = New System.Drawing.Size(109, 23)
        Me.lblAllowableDomains.TabIndex = 3
        Me.lblAllowableDomains.Text = "Allowable domains:"
        Me.lblAllowableDomains.UseMnemonic = True
        '
        'chkOnlyCleanExternalAddressesWanted
        '
        Me.chkOnlyCleanExternalAddressesWanted.AutoSize = True
        Me.chkOnlyCleanExternalAddressesWanted.Location = New System.Drawing.Point(16, 64)
        Me.chkOnlyCleanExternalAddressesWanted.Name = "chkOnlyCleanExternalAddressesWanted"
        Me.chkOnlyCleanExternalAddressesWanted.Size = New System.Drawing.Size(212, 17)
        Me.chkOnlyCleanExternalAddressesWanted.TabIndex = 1
        Me.chkOnlyCleanExternalAddressesWanted.Text = "Only clean out external email addresses"
        Me.chkOnlyCleanExternalAddressesWanted.UseVisualStyleBackColor = True
        '
        'chkScheduleWanted
        '
        Me.chkScheduleWanted.AutoSize = True
        Me.chkScheduleWanted.Location = New System.Drawing.Point(16, 23)
        Me.chkScheduleWanted.Name = "chkScheduleWanted"
        Me.chkScheduleWanted.Size = New System.Drawing.Size(318, 17)
        Me.chkScheduleWanted.TabIndex = 0
        Me.chkScheduleWanted.Text = "Clean out the autocomplete list when Outlook starts and every"
        Me.chkScheduleWanted.UseVisualStyleBackColor = True
        '
        'openFileDialogToImport
        '
        Me.openFileDialogToImport.FileName = "openFileDialogToImport"
        '
        'UC1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Controls.Add(Me.frameOptions)
        Me.Name = "UC1"
        Me.Size = New System.Drawing.Size(487, 399)
        Me.frameOptions.ResumeLayout(false)
        Me.frameOptions.PerformLayout
        Me.frameCleanNow.ResumeLayout(false)
        CType(Me.txtCleanEveryN,System.ComponentModel.ISupportInitialize).EndInit
        Me.frameImport.ResumeLayout(false)
        Me.frameEdit.ResumeLayout(false)
        CType(Me.txtAllowableDomains,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents frameOptions As GroupBox
    Friend WithEvents chkScheduleWanted As CheckBox
    Friend WithEvents chkOnlyCleanExternalAddressesWanted As CheckBox
    Friend WithEvents frameCleanNow As GroupBox
    Friend WithEvents cmdCleanNow As C1.Win.C1Input.C1Button
    Friend WithEvents lblCleanNow As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents C1SuperLabel1 As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents txtCleanEveryN As C1.Win.C1Input.C1TextBox
    Friend WithEvents frameImport As GroupBox
    Friend WithEvents cmdImport As C1.Win.C1Input.C1Button
    Friend WithEvents lblImport As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents frameEdit As GroupBox
    Friend WithEvents cmdEdit As C1.Win.C1Input.C1Button
    Friend WithEvents lblEdit As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents chkAutomaticallyRemoveBouncesWanted As CheckBox
    Friend WithEvents txtAllowableDomains As C1.Win.C1Input.C1TextBox
    Friend WithEvents lblAllowableDomains As C1.Win.C1SuperTooltip.C1SuperLabel
    Friend WithEvents openFileDialogToImport As OpenFileDialog
End Class
