Namespace WelreNia
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FDataGrid
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents pnlGridBase As System.Windows.Forms.Panel
    Friend WithEvents gridRichTextBox As New Xceed.Grid.Editors.GridRichTextBox
    Friend WithEvents gridRow As New Xceed.Grid.DataRow
    Friend WithEvents gridCell As New Xceed.Grid.DataCell
    Friend WithEvents gridColumn As New Xceed.Grid.Column

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FDataGrid))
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
        Me.DotNetBarManager = New DevComponents.DotNetBar.DotNetBarManager(Me.components)
        Me.barBottomDockSite = New DevComponents.DotNetBar.DockSite
        Me.imglstTaskBar = New System.Windows.Forms.ImageList(Me.components)
        Me.barLeftDockSite = New DevComponents.DotNetBar.DockSite
        Me.barRightDockSite = New DevComponents.DotNetBar.DockSite
        Me.barTopDockSite = New DevComponents.DotNetBar.DockSite
        Me.pnlGridBase.SuspendLayout()
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSpacer.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlGridBase
        '
        Me.pnlGridBase.BackColor = System.Drawing.SystemColors.ControlDark
        Me.pnlGridBase.Controls.Add(Me.GridControl2)
        Me.pnlGridBase.Controls.Add(Me.Panel1)
        Me.pnlGridBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlGridBase.DockPadding.All = 1
        Me.pnlGridBase.Location = New System.Drawing.Point(0, 0)
        Me.pnlGridBase.Name = "pnlGridBase"
        Me.pnlGridBase.Size = New System.Drawing.Size(569, 348)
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
        Me.GridControl2.Size = New System.Drawing.Size(567, 310)
        Me.GridControl2.TabIndex = 5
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
        Me.pnlSpacer.DockPadding.Left = 1
        Me.pnlSpacer.Location = New System.Drawing.Point(550, 0)
        Me.pnlSpacer.Name = "pnlSpacer"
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
        'DotNetBarManager
        '
        Me.DotNetBarManager.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.F1)
        Me.DotNetBarManager.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlC)
        Me.DotNetBarManager.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlA)
        Me.DotNetBarManager.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlV)
        Me.DotNetBarManager.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlX)
        Me.DotNetBarManager.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.CtrlZ)
        Me.DotNetBarManager.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.Del)
        Me.DotNetBarManager.AutoDispatchShortcuts.Add(DevComponents.DotNetBar.eShortcut.Ins)
        Me.DotNetBarManager.BottomDockSite = Me.barBottomDockSite
        Me.DotNetBarManager.DefinitionName = ""
        Me.DotNetBarManager.Images = Me.imglstTaskBar
        Me.DotNetBarManager.ImagesLarge = Nothing
        Me.DotNetBarManager.ImagesMedium = Nothing
        Me.DotNetBarManager.LeftDockSite = Me.barLeftDockSite
        Me.DotNetBarManager.ParentForm = Me
        Me.DotNetBarManager.RightDockSite = Me.barRightDockSite
        Me.DotNetBarManager.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2003
        Me.DotNetBarManager.TopDockSite = Me.barTopDockSite
        '
        'barBottomDockSite
        '
        Me.barBottomDockSite.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.barBottomDockSite.BackgroundImageAlpha = CType(255, Byte)
        Me.barBottomDockSite.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barBottomDockSite.Location = New System.Drawing.Point(0, 348)
        Me.barBottomDockSite.Name = "barBottomDockSite"
        Me.barBottomDockSite.Size = New System.Drawing.Size(569, 0)
        Me.barBottomDockSite.TabIndex = 22
        Me.barBottomDockSite.TabStop = False
        '
        'imglstTaskBar
        '
        Me.imglstTaskBar.ImageSize = New System.Drawing.Size(16, 16)
        Me.imglstTaskBar.ImageStream = CType(resources.GetObject("imglstTaskBar.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imglstTaskBar.TransparentColor = System.Drawing.Color.Magenta
        '
        'barLeftDockSite
        '
        Me.barLeftDockSite.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.barLeftDockSite.BackgroundImageAlpha = CType(255, Byte)
        Me.barLeftDockSite.Dock = System.Windows.Forms.DockStyle.Left
        Me.barLeftDockSite.Location = New System.Drawing.Point(0, 0)
        Me.barLeftDockSite.Name = "barLeftDockSite"
        Me.barLeftDockSite.Size = New System.Drawing.Size(0, 348)
        Me.barLeftDockSite.TabIndex = 19
        Me.barLeftDockSite.TabStop = False
        '
        'barRightDockSite
        '
        Me.barRightDockSite.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.barRightDockSite.BackgroundImageAlpha = CType(255, Byte)
        Me.barRightDockSite.Dock = System.Windows.Forms.DockStyle.Right
        Me.barRightDockSite.Location = New System.Drawing.Point(569, 0)
        Me.barRightDockSite.Name = "barRightDockSite"
        Me.barRightDockSite.Size = New System.Drawing.Size(0, 348)
        Me.barRightDockSite.TabIndex = 20
        Me.barRightDockSite.TabStop = False
        '
        'barTopDockSite
        '
        Me.barTopDockSite.AccessibleRole = System.Windows.Forms.AccessibleRole.Window
        Me.barTopDockSite.BackgroundImageAlpha = CType(255, Byte)
        Me.barTopDockSite.Dock = System.Windows.Forms.DockStyle.Top
        Me.barTopDockSite.Location = New System.Drawing.Point(0, 0)
        Me.barTopDockSite.Name = "barTopDockSite"
        Me.barTopDockSite.Size = New System.Drawing.Size(569, 0)
        Me.barTopDockSite.TabIndex = 21
        Me.barTopDockSite.TabStop = False
        '
        'FDataGrid
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(569, 348)
        Me.Controls.Add(Me.pnlGridBase)
        Me.Controls.Add(Me.barLeftDockSite)
        Me.Controls.Add(Me.barRightDockSite)
        Me.Controls.Add(Me.barTopDockSite)
        Me.Controls.Add(Me.barBottomDockSite)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "FDataGrid"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Content Editor"
        Me.pnlGridBase.ResumeLayout(False)
        CType(Me.GridControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dataRowTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ColumnManagerRow1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSpacer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GridControl2 As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate2 As Xceed.Grid.DataRow
    Friend WithEvents ColumnManagerRow2 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GridControl1 As Xceed.Grid.GridControl
    Friend WithEvents dataRowTemplate1 As Xceed.Grid.DataRow
    Friend WithEvents ColumnManagerRow1 As Xceed.Grid.ColumnManagerRow
    Friend WithEvents pnlSpacer As System.Windows.Forms.Panel
    Friend WithEvents pnlSpacerInsert As System.Windows.Forms.Panel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents DotNetBarManager As DevComponents.DotNetBar.DotNetBarManager
    Friend WithEvents barLeftDockSite As DevComponents.DotNetBar.DockSite
    Friend WithEvents barRightDockSite As DevComponents.DotNetBar.DockSite
    Friend WithEvents barTopDockSite As DevComponents.DotNetBar.DockSite
    Friend WithEvents barBottomDockSite As DevComponents.DotNetBar.DockSite
    Friend WithEvents imglstTaskBar As System.Windows.Forms.ImageList
End Class
End Namespace
