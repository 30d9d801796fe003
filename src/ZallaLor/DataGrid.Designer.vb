Namespace ZallaLor
Partial Class DataGrid

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	Friend WithEvents pnlGridBase As System.Windows.Forms.Panel
    Private WithEvents GridControl2 As Xceed.Grid.GridControl
    Private WithEvents dataRowTemplate2 As Xceed.Grid.DataRow
    Private WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Private WithEvents GridControl1 As Xceed.Grid.GridControl
    Private WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Private WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents pnlSpacer As System.Windows.Forms.Panel
    Friend WithEvents pnlSpacerInsert As System.Windows.Forms.Panel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
   Friend WithEvents EditorToolStrip As System.Windows.Forms.ToolStrip
   Friend WithEvents ImportToolStripButton As System.Windows.Forms.ToolStripButton
   Friend WithEvents ClearToolStripButton As System.Windows.Forms.ToolStripButton
   Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
   Friend WithEvents DoneToolStripButton As System.Windows.Forms.ToolStripButton
   Friend WithEvents CancelToolStripButton As System.Windows.Forms.ToolStripButton
   Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
   Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
   Friend WithEvents EditorStatusStrip As System.Windows.Forms.StatusStrip
   'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
      Me.components = New System.ComponentModel.Container
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DataGrid))
      Me.pnlGridBase = New System.Windows.Forms.Panel
      Me.GridControl2 = New Xceed.Grid.GridControl
      Me.dataRowTemplate2 = New Xceed.Grid.DataRow
      Me.ColumnManagerRow2 = New Xceed.Grid.ColumnManagerRow
      Me.Panel1 = New System.Windows.Forms.Panel
      Me.GridControl1 = New Xceed.Grid.GridControl
      Me.dataRowTemplate1 = New Xceed.Grid.DataRow
      Me.ColumnManagerRow1 = New Xceed.Grid.ColumnManagerRow
      Me.pnlSpacer = New System.Windows.Forms.Panel
      Me.pnlSpacerInsert = New System.Windows.Forms.Panel
      Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
      Me.EditorToolStrip = New System.Windows.Forms.ToolStrip
      Me.ImportToolStripButton = New System.Windows.Forms.ToolStripButton
      Me.ClearToolStripButton = New System.Windows.Forms.ToolStripButton
      Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
      Me.DoneToolStripButton = New System.Windows.Forms.ToolStripButton
      Me.CancelToolStripButton = New System.Windows.Forms.ToolStripButton
      Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
      Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton
      Me.EditorStatusStrip = New System.Windows.Forms.StatusStrip
      Me.pnlGridBase.SuspendLayout()
      CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.Panel1.SuspendLayout()
      CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.pnlSpacer.SuspendLayout()
      Me.EditorToolStrip.SuspendLayout()
      Me.SuspendLayout()
      '
      'pnlGridBase
      '
      Me.pnlGridBase.BackColor = System.Drawing.SystemColors.ControlDark
      Me.pnlGridBase.Controls.Add(Me.GridControl2)
      Me.pnlGridBase.Controls.Add(Me.Panel1)
      Me.pnlGridBase.Dock = System.Windows.Forms.DockStyle.Fill
      Me.pnlGridBase.Location = New System.Drawing.Point(0, 36)
      Me.pnlGridBase.Name = "pnlGridBase"
      Me.pnlGridBase.Padding = New System.Windows.Forms.Padding(1)
      Me.pnlGridBase.Size = New System.Drawing.Size(569, 290)
      Me.pnlGridBase.TabIndex = 17
      '
      'GridControl2
      '
      Me.GridControl2.BorderStyle = System.Windows.Forms.BorderStyle.None
      Me.GridControl2.DataRowTemplate = Me.dataRowTemplate2
      Me.GridControl2.Dock = System.Windows.Forms.DockStyle.Fill
      Me.GridControl2.FixedHeaderRows.Add(Me.ColumnManagerRow2)
      Me.GridControl2.InactiveSelectionBackColor = System.Drawing.SystemColors.InactiveCaption
      Me.GridControl2.InactiveSelectionForeColor = System.Drawing.SystemColors.ControlText
      Me.GridControl2.Location = New System.Drawing.Point(1, 37)
      Me.GridControl2.Name = "GridControl2"
      Me.GridControl2.ScrollBars = CType(5, Xceed.Grid.GridScrollBars)
      Me.GridControl2.SelectionBackColor = System.Drawing.SystemColors.InactiveCaption
      Me.GridControl2.SelectionForeColor = System.Drawing.SystemColors.ControlText
      Me.GridControl2.SelectionMode = System.Windows.Forms.SelectionMode.None
      Me.GridControl2.Size = New System.Drawing.Size(567, 252)
      Me.GridControl2.TabIndex = 5
      '
      'dataRowTemplate2
      '
      Me.dataRowTemplate2.Height = 18
      '
      'ColumnManagerRow2
      '
      Me.ColumnManagerRow2.AllowColumnReorder = False
      Me.ColumnManagerRow2.AllowColumnResize = False
      Me.ColumnManagerRow2.AllowSort = False
      Me.ColumnManagerRow2.Height = 18
      '
      'Panel1
      '
      Me.Panel1.BackColor = System.Drawing.SystemColors.Desktop
      Me.Panel1.Controls.Add(Me.GridControl1)
      Me.Panel1.Controls.Add(Me.pnlSpacer)
      Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
      Me.Panel1.Location = New System.Drawing.Point(1, 1)
      Me.Panel1.Name = "Panel1"
      Me.Panel1.Size = New System.Drawing.Size(567, 36)
      Me.Panel1.TabIndex = 5
      '
      'GridControl1
      '
      Me.GridControl1.BorderStyle = System.Windows.Forms.BorderStyle.None
      Me.GridControl1.DataRowTemplate = Me.dataRowTemplate1
      Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
      Me.GridControl1.FixedHeaderRows.Add(Me.ColumnManagerRow1)
      Me.GridControl1.InactiveSelectionBackColor = System.Drawing.SystemColors.Window
      Me.GridControl1.InactiveSelectionForeColor = System.Drawing.SystemColors.ControlText
      Me.GridControl1.Location = New System.Drawing.Point(0, 0)
      Me.GridControl1.Name = "GridControl1"
      Me.GridControl1.RowSelectorPane.Visible = False
      Me.GridControl1.ScrollBars = CType(6, Xceed.Grid.GridScrollBars)
      Me.GridControl1.SelectionBackColor = System.Drawing.SystemColors.Window
      Me.GridControl1.SelectionForeColor = System.Drawing.SystemColors.ControlText
      Me.GridControl1.SelectionMode = System.Windows.Forms.SelectionMode.None
      Me.GridControl1.Size = New System.Drawing.Size(550, 36)
      Me.GridControl1.TabIndex = 4
      '
      'dataRowTemplate1
      '
      Me.dataRowTemplate1.Height = 18
      '
      'ColumnManagerRow1
      '
      Me.ColumnManagerRow1.AllowColumnReorder = False
      Me.ColumnManagerRow1.AllowColumnResize = False
      Me.ColumnManagerRow1.AllowSort = False
      Me.ColumnManagerRow1.Height = 18
      '
      'pnlSpacer
      '
      Me.pnlSpacer.BackColor = System.Drawing.SystemColors.ControlLightLight
      Me.pnlSpacer.Controls.Add(Me.pnlSpacerInsert)
      Me.pnlSpacer.Dock = System.Windows.Forms.DockStyle.Right
      Me.pnlSpacer.Location = New System.Drawing.Point(550, 0)
      Me.pnlSpacer.Name = "pnlSpacer"
      Me.pnlSpacer.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
      Me.pnlSpacer.Size = New System.Drawing.Size(17, 36)
      Me.pnlSpacer.TabIndex = 7
      '
      'pnlSpacerInsert
      '
      Me.pnlSpacerInsert.BackColor = System.Drawing.SystemColors.Control
      Me.pnlSpacerInsert.Dock = System.Windows.Forms.DockStyle.Fill
      Me.pnlSpacerInsert.Location = New System.Drawing.Point(1, 0)
      Me.pnlSpacerInsert.Name = "pnlSpacerInsert"
      Me.pnlSpacerInsert.Size = New System.Drawing.Size(16, 36)
      Me.pnlSpacerInsert.TabIndex = 0
      '
      'EditorToolStrip
      '
      Me.EditorToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
      Me.EditorToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImportToolStripButton, Me.ClearToolStripButton, Me.ToolStripSeparator2, Me.DoneToolStripButton, Me.CancelToolStripButton, Me.ToolStripSeparator1, Me.HelpToolStripButton})
      Me.EditorToolStrip.Location = New System.Drawing.Point(0, 0)
      Me.EditorToolStrip.Name = "EditorToolStrip"
      Me.EditorToolStrip.Size = New System.Drawing.Size(569, 36)
      Me.EditorToolStrip.TabIndex = 18
      '
      'ImportToolStripButton
      '
      Me.ImportToolStripButton.Image = My.Resources.Resources.icon_16_import
      Me.ImportToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
      Me.ImportToolStripButton.Name = "ImportToolStripButton"
      Me.ImportToolStripButton.Padding = New System.Windows.Forms.Padding(4, 0, 4, 0)
      Me.ImportToolStripButton.Size = New System.Drawing.Size(51, 33)
      Me.ImportToolStripButton.Text = My.Resources.Resources.toolStripButtonImport
      Me.ImportToolStripButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
      '
      'ClearToolStripButton
      '
      Me.ClearToolStripButton.Image = My.Resources.Resources.icon_16_clear
      Me.ClearToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
      Me.ClearToolStripButton.Name = "ClearToolStripButton"
      Me.ClearToolStripButton.Padding = New System.Windows.Forms.Padding(4, 0, 4, 0)
      Me.ClearToolStripButton.Size = New System.Drawing.Size(44, 33)
      Me.ClearToolStripButton.Text = My.Resources.Resources.toolStripButtonClear
      Me.ClearToolStripButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
      '
      'ToolStripSeparator2
      '
      Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
      Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 36)
      '
      'DoneToolStripButton
      '
      Me.DoneToolStripButton.Image = My.Resources.Resources.icon_16_done
      Me.DoneToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
      Me.DoneToolStripButton.Name = "DoneToolStripButton"
      Me.DoneToolStripButton.Padding = New System.Windows.Forms.Padding(4, 0, 4, 0)
      Me.DoneToolStripButton.Size = New System.Drawing.Size(44, 33)
      Me.DoneToolStripButton.Text = My.Resources.Resources.toolStripButtonDone
      Me.DoneToolStripButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
      '
      'CancelToolStripButton
      '
      Me.CancelToolStripButton.Image = My.Resources.Resources.icon_16_cancel
      Me.CancelToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
      Me.CancelToolStripButton.Name = "CancelToolStripButton"
      Me.CancelToolStripButton.Padding = New System.Windows.Forms.Padding(4, 0, 4, 0)
      Me.CancelToolStripButton.Size = New System.Drawing.Size(51, 33)
      Me.CancelToolStripButton.Text = My.Resources.Resources.toolStripButtonCancel
      Me.CancelToolStripButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
      '
      'ToolStripSeparator1
      '
      Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
      Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 36)
      '
      'HelpToolStripButton
      '
      Me.HelpToolStripButton.Image = CType(resources.GetObject("HelpToolStripButton.Image"), System.Drawing.Image)
      Me.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
      Me.HelpToolStripButton.Name = "HelpToolStripButton"
      Me.HelpToolStripButton.Padding = New System.Windows.Forms.Padding(4, 0, 4, 0)
      Me.HelpToolStripButton.Size = New System.Drawing.Size(40, 33)
      Me.HelpToolStripButton.Text = My.Resources.Resources.toolStripButtonHelp
      Me.HelpToolStripButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
      '
      'EditorStatusStrip
      '
      Me.EditorStatusStrip.Location = New System.Drawing.Point(0, 326)
      Me.EditorStatusStrip.Name = "EditorStatusStrip"
      Me.EditorStatusStrip.Size = New System.Drawing.Size(569, 22)
      Me.EditorStatusStrip.TabIndex = 19
      '
      'DataGrid
      '
      Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
      Me.ClientSize = New System.Drawing.Size(569, 348)
      Me.Controls.Add(Me.pnlGridBase)
      Me.Controls.Add(Me.EditorStatusStrip)
      Me.Controls.Add(Me.EditorToolStrip)
      Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
      Me.MaximizeBox = False
      Me.MinimizeBox = False
      Me.Name = "DataGrid"
      Me.ShowIcon = False
      Me.ShowInTaskbar = False
      Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
      Me.Text = My.Resources.Resources.stringContentEditor
      Me.pnlGridBase.ResumeLayout(False)
      CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
      Me.Panel1.ResumeLayout(False)
      CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
      Me.pnlSpacer.ResumeLayout(False)
      Me.EditorToolStrip.ResumeLayout(False)
      Me.EditorToolStrip.PerformLayout()
      Me.ResumeLayout(False)
      Me.PerformLayout()

   End Sub

End Class
End Namespace
