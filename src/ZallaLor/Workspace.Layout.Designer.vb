Namespace ZallaLor
Partial Class Workspace
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(My.Resources.stringCustom, -2, 3)
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(My.Resources.stringTraditionalBingo, -2, -2)
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(My.Resources.stringBasicFactsAndOperations, 2, 2)
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(My.Resources.stringRomanNumerals, 2, 2)
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(My.Resources.stringNumberRecognition, 2, 2)
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(My.Resources.stringMathematics, 0, 1, New System.Windows.Forms.TreeNode() {TreeNode3, TreeNode4, TreeNode5})
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(My.Resources.stringAntonyms, 2, 2)
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(My.Resources.stringSynonyms, 2, 2)
        Dim TreeNode9 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(My.Resources.stringFrenchEnglish, 2, 2)
        Dim TreeNode10 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(My.Resources.stringLiteraryTerms, 2, 2)
        Dim TreeNode11 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(My.Resources.stringDolchSightWords, 2, 2)
        Dim TreeNode12 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Past Tense")
        Dim TreeNode13 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Plurals")
        Dim TreeNode14 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Rhyming Words")
        Dim TreeNode15 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode(My.Resources.stringVocabulary, 0, 1, New System.Windows.Forms.TreeNode() {TreeNode7, TreeNode8, TreeNode9, TreeNode10, TreeNode11, TreeNode12, TreeNode13, TreeNode14})
        Dim TreeNode16 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Periodic Table")
        Dim TreeNode17 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Science", New System.Windows.Forms.TreeNode() {TreeNode16})
        Dim TreeNode18 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Countries and Capitals")
        Dim TreeNode19 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("States and Capitals")
        Dim TreeNode20 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Geography", New System.Windows.Forms.TreeNode() {TreeNode18, TreeNode19})
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Workspace))
        Me.ToolTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.PanelTabBase = New System.Windows.Forms.Panel
        Me.TabControl = New Crownwood.DotNetMagic.Controls.TabControl
        Me.PanelActivities = New System.Windows.Forms.Panel
        Me.PanelActivitiesTreeView = New System.Windows.Forms.Panel
        Me.TreeViewActivities = New System.Windows.Forms.TreeView
        Me.PanelSpacer = New System.Windows.Forms.Panel
        Me.PanelActivitiesTitleBorder = New System.Windows.Forms.Panel
        Me.ButtonHideActivities = New System.Windows.Forms.Button
        Me.LabelActivitiesTitle = New System.Windows.Forms.Label
        Me.pnlActivitiesTitleSpacer = New System.Windows.Forms.Panel
        Me.imglstTreeView = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelActivitiesHidden = New System.Windows.Forms.Panel
        Me.PanelHideRightTitle = New System.Windows.Forms.Panel
        Me.ButtonShowActivities = New System.Windows.Forms.Button
        Me.pnlGrid = New System.Windows.Forms.Panel
        Me.PictureBoxStartPageImage = New System.Windows.Forms.PictureBox
        Me.MenuStripWorkspace = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewCustomToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.PageSetupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CardSheetsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CallSheetsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator
        Me.ZoomOutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ZoomInToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator
        Me.FirstPageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PreviousPageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NextPageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LastPageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator
        Me.LargeToolbarButtonsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShowStartPageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FormatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FontToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FontColorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LineColorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LineWidthToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Points1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Points2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Points3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Points4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GenerateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenInEditModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator
        Me.CalendarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IndexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator
        Me.ValriTecOnlineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ValriTecCommunityForumsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripSeparator
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripWorkspace = New System.Windows.Forms.ToolStrip
        Me.NewCustomToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.OpenToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.PageSetupToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.PrintToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.GenerateToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.EditToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.CardSheetsToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.CallSheetsToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.FirstPageToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.PreviousPageToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.NextPageToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.LastPageToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ZoomOutToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ZoomToolStripComboBox = New System.Windows.Forms.ToolStripComboBox
        Me.ZoomInToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.FontToolStripComboBox = New System.Windows.Forms.ToolStripComboBox
        Me.FontSizeToolStripComboBox = New System.Windows.Forms.ToolStripComboBox
        Me.FontBoldToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.FontItalicToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.FontColorToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.LineColorToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.LineWidthToolStripDropDownButton = New System.Windows.Forms.ToolStripDropDownButton
        Me.LineWidthPoints1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LineWidthPoints2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LineWidthPoints3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LineWidthPoints4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WorkspaceStatusStrip = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabelSpacer1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabelPage = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabelSpacer2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusLabelDate = New System.Windows.Forms.ToolStripStatusLabel
        Me.imglstOperands = New System.Windows.Forms.ImageList(Me.components)
        Me.SplitterActivities = New System.Windows.Forms.Splitter
        Me.PanelTabBase.SuspendLayout()
        Me.PanelActivities.SuspendLayout()
        Me.PanelActivitiesTreeView.SuspendLayout()
        Me.PanelActivitiesTitleBorder.SuspendLayout()
        Me.PanelActivitiesHidden.SuspendLayout()
        Me.PanelHideRightTitle.SuspendLayout()
        CType(Me.PictureBoxStartPageImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStripWorkspace.SuspendLayout()
        Me.ToolStripWorkspace.SuspendLayout()
        Me.WorkspaceStatusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelTabBase
        '
        Me.PanelTabBase.BackColor = System.Drawing.SystemColors.ControlDark
        Me.PanelTabBase.Controls.Add(Me.TabControl)
        Me.PanelTabBase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelTabBase.Location = New System.Drawing.Point(202, 49)
        Me.PanelTabBase.Name = "PanelTabBase"
        Me.PanelTabBase.Padding = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.PanelTabBase.Size = New System.Drawing.Size(705, 621)
        Me.PanelTabBase.TabIndex = 10
        '
        'TabControl
        '
        Me.TabControl.BoldSelectedPage = True
        Me.TabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl.IDEPixelArea = False
        Me.TabControl.Location = New System.Drawing.Point(1, 0)
        Me.TabControl.Multiline = True
        Me.TabControl.Name = "TabControl"
        Me.TabControl.OfficeDockSides = False
        Me.TabControl.OfficePixelBorder = False
        Me.TabControl.PositionTop = True
        Me.TabControl.ShowClose = True
        Me.TabControl.Size = New System.Drawing.Size(703, 621)
        Me.TabControl.Style = Crownwood.DotNetMagic.Common.VisualStyle.Office2003
        Me.TabControl.TabIndex = 11
        Me.TabControl.TextTips = True
        '
        'PanelActivities
        '
        Me.PanelActivities.Controls.Add(Me.PanelActivitiesTreeView)
        Me.PanelActivities.Controls.Add(Me.pnlActivitiesTitleSpacer)
        Me.PanelActivities.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelActivities.Location = New System.Drawing.Point(20, 49)
        Me.PanelActivities.Name = "PanelActivities"
        Me.PanelActivities.Padding = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.PanelActivities.Size = New System.Drawing.Size(177, 621)
        Me.PanelActivities.TabIndex = 11
        '
        'PanelActivitiesTreeView
        '
        Me.PanelActivitiesTreeView.BackColor = System.Drawing.SystemColors.ControlDark
        Me.PanelActivitiesTreeView.Controls.Add(Me.TreeViewActivities)
        Me.PanelActivitiesTreeView.Controls.Add(Me.PanelSpacer)
        Me.PanelActivitiesTreeView.Controls.Add(Me.PanelActivitiesTitleBorder)
        Me.PanelActivitiesTreeView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelActivitiesTreeView.Location = New System.Drawing.Point(1, 2)
        Me.PanelActivitiesTreeView.Name = "PanelActivitiesTreeView"
        Me.PanelActivitiesTreeView.Padding = New System.Windows.Forms.Padding(1)
        Me.PanelActivitiesTreeView.Size = New System.Drawing.Size(175, 619)
        Me.PanelActivitiesTreeView.TabIndex = 2
        '
        'TreeViewActivities
        '
        Me.TreeViewActivities.BackColor = System.Drawing.Color.White
        Me.TreeViewActivities.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TreeViewActivities.Cursor = System.Windows.Forms.Cursors.Default
        Me.TreeViewActivities.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeViewActivities.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TreeViewActivities.Location = New System.Drawing.Point(1, 24)
        Me.TreeViewActivities.Name = "TreeViewActivities"
        TreeNode1.ImageIndex = -2
        TreeNode1.Name = ""
        TreeNode1.SelectedImageIndex = 3
        TreeNode1.Text = My.Resources.stringCustom
        TreeNode2.ImageIndex = -2
        TreeNode2.Name = ""
        TreeNode2.SelectedImageIndex = -2
        TreeNode2.Text = My.Resources.stringTraditionalBingo
        TreeNode3.ImageIndex = 2
        TreeNode3.Name = ""
        TreeNode3.SelectedImageIndex = 2
        TreeNode3.Text = My.Resources.stringBasicFactsAndOperations
        TreeNode4.ImageIndex = 2
        TreeNode4.Name = ""
        TreeNode4.SelectedImageIndex = 2
        TreeNode4.Text = My.Resources.stringRomanNumerals
        TreeNode5.ImageIndex = 2
        TreeNode5.Name = ""
        TreeNode5.SelectedImageIndex = 2
        TreeNode5.Text = My.Resources.stringNumberRecognition
        TreeNode6.ImageIndex = 0
        TreeNode6.Name = ""
        TreeNode6.SelectedImageIndex = 1
        TreeNode6.Text = My.Resources.stringMathematics
        TreeNode7.ImageIndex = 2
        TreeNode7.Name = ""
        TreeNode7.SelectedImageIndex = 2
        TreeNode7.Text = My.Resources.stringAntonyms
        TreeNode8.ImageIndex = 2
        TreeNode8.Name = ""
        TreeNode8.SelectedImageIndex = 2
        TreeNode8.Text = My.Resources.stringSynonyms
        TreeNode9.ImageIndex = 2
        TreeNode9.Name = ""
        TreeNode9.SelectedImageIndex = 2
        TreeNode9.Text = My.Resources.stringFrenchEnglish
        TreeNode10.ImageIndex = 2
        TreeNode10.Name = ""
        TreeNode10.SelectedImageIndex = 2
        TreeNode10.Text = My.Resources.stringLiteraryTerms
        TreeNode11.ImageIndex = 2
        TreeNode11.Name = ""
        TreeNode11.SelectedImageIndex = 2
        TreeNode11.Text = My.Resources.stringDolchSightWords
        TreeNode12.Name = "Node1"
        TreeNode12.Text = "Past Tense"
        TreeNode13.Name = "Node0"
        TreeNode13.Text = "Plurals"
        TreeNode14.Name = "Node0"
        TreeNode14.Text = "Rhyming Words"
        TreeNode15.ImageIndex = 0
        TreeNode15.Name = ""
        TreeNode15.SelectedImageIndex = 1
        TreeNode15.Text = My.Resources.stringVocabulary
        TreeNode16.Name = "Node3"
        TreeNode16.Text = "Periodic Table"
        TreeNode17.Name = "Node2"
        TreeNode17.Text = "Science"
        TreeNode18.Name = "Node5"
        TreeNode18.Text = "Countries and Capitals"
        TreeNode19.Name = "Node0"
        TreeNode19.Text = "States and Capitals"
        TreeNode20.Name = "Node4"
        TreeNode20.Text = "Geography"
        Me.TreeViewActivities.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2, TreeNode6, TreeNode15, TreeNode17, TreeNode20})
        Me.TreeViewActivities.Size = New System.Drawing.Size(173, 594)
        Me.TreeViewActivities.TabIndex = 5
        '
        'PanelSpacer
        '
        Me.PanelSpacer.BackColor = System.Drawing.Color.White
        Me.PanelSpacer.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelSpacer.Location = New System.Drawing.Point(1, 20)
        Me.PanelSpacer.Name = "PanelSpacer"
        Me.PanelSpacer.Size = New System.Drawing.Size(173, 4)
        Me.PanelSpacer.TabIndex = 8
        '
        'PanelActivitiesTitleBorder
        '
        Me.PanelActivitiesTitleBorder.Controls.Add(Me.ButtonHideActivities)
        Me.PanelActivitiesTitleBorder.Controls.Add(Me.LabelActivitiesTitle)
        Me.PanelActivitiesTitleBorder.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelActivitiesTitleBorder.Location = New System.Drawing.Point(1, 1)
        Me.PanelActivitiesTitleBorder.Name = "PanelActivitiesTitleBorder"
        Me.PanelActivitiesTitleBorder.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.PanelActivitiesTitleBorder.Size = New System.Drawing.Size(173, 19)
        Me.PanelActivitiesTitleBorder.TabIndex = 7
        '
        'ButtonHideActivities
        '
        Me.ButtonHideActivities.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonHideActivities.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonHideActivities.FlatAppearance.BorderSize = 0
        Me.ButtonHideActivities.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.ControlDark
        Me.ButtonHideActivities.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonHideActivities.Image = My.Resources.ArrowLeft
        Me.ButtonHideActivities.Location = New System.Drawing.Point(157, 2)
        Me.ButtonHideActivities.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonHideActivities.Name = "ButtonHideActivities"
        Me.ButtonHideActivities.Size = New System.Drawing.Size(14, 14)
        Me.ButtonHideActivities.TabIndex = 5
        Me.ButtonHideActivities.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonHideActivities.UseVisualStyleBackColor = False
        '
        'LabelActivitiesTitle
        '
        Me.LabelActivitiesTitle.BackColor = System.Drawing.SystemColors.Control
        Me.LabelActivitiesTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelActivitiesTitle.Location = New System.Drawing.Point(0, 0)
        Me.LabelActivitiesTitle.Name = "LabelActivitiesTitle"
        Me.LabelActivitiesTitle.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.LabelActivitiesTitle.Size = New System.Drawing.Size(173, 18)
        Me.LabelActivitiesTitle.TabIndex = 0
        Me.LabelActivitiesTitle.Text = "Activities"
        '
        'pnlActivitiesTitleSpacer
        '
        Me.pnlActivitiesTitleSpacer.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlActivitiesTitleSpacer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlActivitiesTitleSpacer.Location = New System.Drawing.Point(1, 0)
        Me.pnlActivitiesTitleSpacer.Name = "pnlActivitiesTitleSpacer"
        Me.pnlActivitiesTitleSpacer.Size = New System.Drawing.Size(175, 2)
        Me.pnlActivitiesTitleSpacer.TabIndex = 4
        '
        'imglstTreeView
        '
        Me.imglstTreeView.ImageStream = CType(resources.GetObject("imglstTreeView.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imglstTreeView.TransparentColor = System.Drawing.Color.Magenta
        Me.imglstTreeView.Images.SetKeyName(0, "")
        Me.imglstTreeView.Images.SetKeyName(1, "")
        Me.imglstTreeView.Images.SetKeyName(2, "")
        Me.imglstTreeView.Images.SetKeyName(3, "")
        '
        'PanelActivitiesHidden
        '
        Me.PanelActivitiesHidden.BackColor = System.Drawing.SystemColors.Control
        Me.PanelActivitiesHidden.Controls.Add(Me.PanelHideRightTitle)
        Me.PanelActivitiesHidden.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelActivitiesHidden.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelActivitiesHidden.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.PanelActivitiesHidden.Location = New System.Drawing.Point(0, 49)
        Me.PanelActivitiesHidden.Name = "PanelActivitiesHidden"
        Me.PanelActivitiesHidden.Padding = New System.Windows.Forms.Padding(0, 2, 1, 0)
        Me.PanelActivitiesHidden.Size = New System.Drawing.Size(20, 621)
        Me.PanelActivitiesHidden.TabIndex = 13
        Me.PanelActivitiesHidden.Visible = False
        '
        'PanelHideRightTitle
        '
        Me.PanelHideRightTitle.BackColor = System.Drawing.SystemColors.Control
        Me.PanelHideRightTitle.Controls.Add(Me.ButtonShowActivities)
        Me.PanelHideRightTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelHideRightTitle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PanelHideRightTitle.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.PanelHideRightTitle.Location = New System.Drawing.Point(0, 2)
        Me.PanelHideRightTitle.Name = "PanelHideRightTitle"
        Me.PanelHideRightTitle.Size = New System.Drawing.Size(19, 619)
        Me.PanelHideRightTitle.TabIndex = 9
        '
        'ButtonShowActivities
        '
        Me.ButtonShowActivities.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonShowActivities.FlatAppearance.BorderSize = 0
        Me.ButtonShowActivities.FlatAppearance.MouseOverBackColor = System.Drawing.SystemColors.ControlDark
        Me.ButtonShowActivities.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonShowActivities.Image = My.Resources.ArrowRight
        Me.ButtonShowActivities.Location = New System.Drawing.Point(3, 4)
        Me.ButtonShowActivities.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonShowActivities.Name = "ButtonShowActivities"
        Me.ButtonShowActivities.Size = New System.Drawing.Size(14, 14)
        Me.ButtonShowActivities.TabIndex = 7
        Me.ButtonShowActivities.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.ButtonShowActivities.UseVisualStyleBackColor = False
        '
        'pnlGrid
        '
        Me.pnlGrid.AutoScroll = True
        Me.pnlGrid.BackColor = System.Drawing.SystemColors.ControlDark
        Me.pnlGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlGrid.Location = New System.Drawing.Point(1, 1)
        Me.pnlGrid.Name = "pnlGrid"
        Me.pnlGrid.Size = New System.Drawing.Size(614, 209)
        Me.pnlGrid.TabIndex = 0
        '
        'PictureBoxStartPageImage
        '
        Me.PictureBoxStartPageImage.Image = CType(resources.GetObject("PictureBoxStartPageImage.Image"), System.Drawing.Image)
        Me.PictureBoxStartPageImage.Location = New System.Drawing.Point(17, 39)
        Me.PictureBoxStartPageImage.Name = "PictureBoxStartPageImage"
        Me.PictureBoxStartPageImage.Size = New System.Drawing.Size(50, 46)
        Me.PictureBoxStartPageImage.TabIndex = 3
        Me.PictureBoxStartPageImage.TabStop = False
        Me.PictureBoxStartPageImage.Visible = False
        '
        'MenuStripWorkspace
        '
        Me.MenuStripWorkspace.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ViewToolStripMenuItem, Me.FormatToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStripWorkspace.Location = New System.Drawing.Point(0, 0)
        Me.MenuStripWorkspace.Name = "MenuStripWorkspace"
        Me.MenuStripWorkspace.Size = New System.Drawing.Size(907, 24)
        Me.MenuStripWorkspace.TabIndex = 20
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewCustomToolStripMenuItem, Me.OpenToolStripMenuItem, Me.CloseToolStripMenuItem, Me.ToolStripMenuItem3, Me.SaveToolStripMenuItem, Me.SaveAsToolStripMenuItem, Me.ToolStripMenuItem2, Me.PageSetupToolStripMenuItem, Me.PrintToolStripMenuItem, Me.ToolStripMenuItem1, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = My.Resources.menuStripItemFile
        '
        'NewCustomToolStripMenuItem
        '
        Me.NewCustomToolStripMenuItem.Image = CType(resources.GetObject("NewCustomToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewCustomToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.NewCustomToolStripMenuItem.Name = "NewCustomToolStripMenuItem"
        Me.NewCustomToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.NewCustomToolStripMenuItem.Text = My.Resources.menuStripItemNewCustom
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Image = My.Resources.icon_16_open
        Me.OpenToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.OpenToolStripMenuItem.Text = My.Resources.menuStripItemOpen
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.CloseToolStripMenuItem.Text = My.Resources.menuStripItemClose
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(154, 6)
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Image = My.Resources.icon_16_save
        Me.SaveToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.SaveToolStripMenuItem.Text = My.Resources.menuStripItemSave
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.SaveAsToolStripMenuItem.Text = My.Resources.menuStripItemSaveAs
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(154, 6)
        '
        'PageSetupToolStripMenuItem
        '
        Me.PageSetupToolStripMenuItem.Image = My.Resources.icon_16_pageSetup
        Me.PageSetupToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.PageSetupToolStripMenuItem.Name = "PageSetupToolStripMenuItem"
        Me.PageSetupToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.PageSetupToolStripMenuItem.Text = My.Resources.menuStripItemPageSetup
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Image = My.Resources.icon_16_print
        Me.PrintToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.PrintToolStripMenuItem.Text = My.Resources.menuStripItemPrint
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(154, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.ExitToolStripMenuItem.Text = My.Resources.menuStripItemExit
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CardSheetsToolStripMenuItem, Me.CallSheetsToolStripMenuItem, Me.ToolStripMenuItem4, Me.ZoomOutToolStripMenuItem, Me.ZoomInToolStripMenuItem, Me.ToolStripMenuItem5, Me.FirstPageToolStripMenuItem, Me.PreviousPageToolStripMenuItem, Me.NextPageToolStripMenuItem, Me.LastPageToolStripMenuItem, Me.ToolStripMenuItem9, Me.LargeToolbarButtonsToolStripMenuItem, Me.ShowStartPageToolStripMenuItem})
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.Size = New System.Drawing.Size(41, 20)
        Me.ViewToolStripMenuItem.Text = My.Resources.menuStripItemView
        '
        'CardSheetsToolStripMenuItem
        '
        Me.CardSheetsToolStripMenuItem.Image = My.Resources.icon_16_cardSheet
        Me.CardSheetsToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.CardSheetsToolStripMenuItem.Name = "CardSheetsToolStripMenuItem"
        Me.CardSheetsToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.CardSheetsToolStripMenuItem.Text = My.Resources.menuStripItemCardSheets
        '
        'CallSheetsToolStripMenuItem
        '
        Me.CallSheetsToolStripMenuItem.Image = My.Resources.icon_16_callSheet
        Me.CallSheetsToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.CallSheetsToolStripMenuItem.Name = "CallSheetsToolStripMenuItem"
        Me.CallSheetsToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.CallSheetsToolStripMenuItem.Text = My.Resources.menuStripItemCallSheets
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(191, 6)
        '
        'ZoomOutToolStripMenuItem
        '
        Me.ZoomOutToolStripMenuItem.Image = My.Resources.icon_16_zoomOut
        Me.ZoomOutToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.ZoomOutToolStripMenuItem.Name = "ZoomOutToolStripMenuItem"
        Me.ZoomOutToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.ZoomOutToolStripMenuItem.Text = My.Resources.menuStripItemZoomOut
        '
        'ZoomInToolStripMenuItem
        '
        Me.ZoomInToolStripMenuItem.Image = My.Resources.icon_16_zoomIn
        Me.ZoomInToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.ZoomInToolStripMenuItem.Name = "ZoomInToolStripMenuItem"
        Me.ZoomInToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.ZoomInToolStripMenuItem.Text = My.Resources.menuStripItemZoomIn
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(191, 6)
        '
        'FirstPageToolStripMenuItem
        '
        Me.FirstPageToolStripMenuItem.Image = My.Resources.icon_16_firstPage
        Me.FirstPageToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.FirstPageToolStripMenuItem.Name = "FirstPageToolStripMenuItem"
        Me.FirstPageToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.FirstPageToolStripMenuItem.Text = My.Resources.menuStripItemFirstPage
        '
        'PreviousPageToolStripMenuItem
        '
        Me.PreviousPageToolStripMenuItem.Image = My.Resources.icon_16_previousPage
        Me.PreviousPageToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.PreviousPageToolStripMenuItem.Name = "PreviousPageToolStripMenuItem"
        Me.PreviousPageToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.PreviousPageToolStripMenuItem.Text = My.Resources.menuStripItemPreviousPage
        '
        'NextPageToolStripMenuItem
        '
        Me.NextPageToolStripMenuItem.Image = My.Resources.icon_16_nextPage
        Me.NextPageToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.NextPageToolStripMenuItem.Name = "NextPageToolStripMenuItem"
        Me.NextPageToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.NextPageToolStripMenuItem.Text = My.Resources.menuStripItemNextPage
        '
        'LastPageToolStripMenuItem
        '
        Me.LastPageToolStripMenuItem.Image = My.Resources.icon_16_lastPage
        Me.LastPageToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.LastPageToolStripMenuItem.Name = "LastPageToolStripMenuItem"
        Me.LastPageToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.LastPageToolStripMenuItem.Text = My.Resources.menuStripItemLastPage
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(191, 6)
        '
        'LargeToolbarButtonsToolStripMenuItem
        '
        Me.LargeToolbarButtonsToolStripMenuItem.CheckOnClick = True
        Me.LargeToolbarButtonsToolStripMenuItem.Name = "LargeToolbarButtonsToolStripMenuItem"
        Me.LargeToolbarButtonsToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.LargeToolbarButtonsToolStripMenuItem.Text = My.Resources.menuStripItemLargeToolBarButtons
        '
        'ShowStartPageToolStripMenuItem
        '
        Me.ShowStartPageToolStripMenuItem.Image = My.Resources.icon_16_startPage
        Me.ShowStartPageToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.ShowStartPageToolStripMenuItem.Name = "ShowStartPageToolStripMenuItem"
        Me.ShowStartPageToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.ShowStartPageToolStripMenuItem.Text = My.Resources.menuStripItemShowStartPage
        '
        'FormatToolStripMenuItem
        '
        Me.FormatToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FontToolStripMenuItem, Me.FontColorToolStripMenuItem, Me.LineColorToolStripMenuItem, Me.LineWidthToolStripMenuItem})
        Me.FormatToolStripMenuItem.Name = "FormatToolStripMenuItem"
        Me.FormatToolStripMenuItem.Size = New System.Drawing.Size(53, 20)
        Me.FormatToolStripMenuItem.Text = My.Resources.menuStripItemFormat
        '
        'FontToolStripMenuItem
        '
        Me.FontToolStripMenuItem.Image = My.Resources.icon_16_font
        Me.FontToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.FontToolStripMenuItem.Name = "FontToolStripMenuItem"
        Me.FontToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.FontToolStripMenuItem.Text = My.Resources.menuStripItemFont
        '
        'FontColorToolStripMenuItem
        '
        Me.FontColorToolStripMenuItem.Image = My.Resources.icon_16_fontColor
        Me.FontColorToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.FontColorToolStripMenuItem.Name = "FontColorToolStripMenuItem"
        Me.FontColorToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.FontColorToolStripMenuItem.Text = My.Resources.menuStripItemFontColor
        '
        'LineColorToolStripMenuItem
        '
        Me.LineColorToolStripMenuItem.Image = My.Resources.icon_16_lineColor
        Me.LineColorToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.LineColorToolStripMenuItem.Name = "LineColorToolStripMenuItem"
        Me.LineColorToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.LineColorToolStripMenuItem.Text = My.Resources.menuStripItemLineColor
        '
        'LineWidthToolStripMenuItem
        '
        Me.LineWidthToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Points1ToolStripMenuItem, Me.Points2ToolStripMenuItem, Me.Points3ToolStripMenuItem, Me.Points4ToolStripMenuItem})
        Me.LineWidthToolStripMenuItem.Image = My.Resources.icon_16_lineWidth
        Me.LineWidthToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.LineWidthToolStripMenuItem.Name = "LineWidthToolStripMenuItem"
        Me.LineWidthToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.LineWidthToolStripMenuItem.Text = My.Resources.menuStripItemLineWidth
        '
        'Points1ToolStripMenuItem
        '
        Me.Points1ToolStripMenuItem.Image = My.Resources.icon_16_line1point
        Me.Points1ToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.Points1ToolStripMenuItem.Name = "Points1ToolStripMenuItem"
        Me.Points1ToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.Points1ToolStripMenuItem.Text = My.Resources.menuStripItem1Point
        '
        'Points2ToolStripMenuItem
        '
        Me.Points2ToolStripMenuItem.Image = My.Resources.icon_16_line2points
        Me.Points2ToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.Points2ToolStripMenuItem.Name = "Points2ToolStripMenuItem"
        Me.Points2ToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.Points2ToolStripMenuItem.Text = My.Resources.menuStripItem2Points
        '
        'Points3ToolStripMenuItem
        '
        Me.Points3ToolStripMenuItem.Image = My.Resources.icon_16_line3points
        Me.Points3ToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.Points3ToolStripMenuItem.Name = "Points3ToolStripMenuItem"
        Me.Points3ToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.Points3ToolStripMenuItem.Text = My.Resources.menuStripItem3Points
        '
        'Points4ToolStripMenuItem
        '
        Me.Points4ToolStripMenuItem.Image = My.Resources.icon_16_line4points
        Me.Points4ToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.Points4ToolStripMenuItem.Name = "Points4ToolStripMenuItem"
        Me.Points4ToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.Points4ToolStripMenuItem.Text = My.Resources.menuStripItem4Points
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GenerateToolStripMenuItem, Me.OpenInEditModeToolStripMenuItem, Me.ToolStripMenuItem6, Me.CalendarToolStripMenuItem, Me.ToolStripMenuItem7, Me.OptionsToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.ToolsToolStripMenuItem.Text = My.Resources.menuStripItemTools
        '
        'GenerateToolStripMenuItem
        '
        Me.GenerateToolStripMenuItem.Image = My.Resources.icon_16_generate
        Me.GenerateToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.GenerateToolStripMenuItem.Name = "GenerateToolStripMenuItem"
        Me.GenerateToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.GenerateToolStripMenuItem.Text = My.Resources.menuStripItemGenerate
        '
        'OpenInEditModeToolStripMenuItem
        '
        Me.OpenInEditModeToolStripMenuItem.Image = My.Resources.icon_16_edit
        Me.OpenInEditModeToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.OpenInEditModeToolStripMenuItem.Name = "OpenInEditModeToolStripMenuItem"
        Me.OpenInEditModeToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.OpenInEditModeToolStripMenuItem.Text = My.Resources.menuStripItemOpenInEditMode
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(169, 6)
        '
        'CalendarToolStripMenuItem
        '
        Me.CalendarToolStripMenuItem.Image = My.Resources.icon_16_calendar
        Me.CalendarToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.CalendarToolStripMenuItem.Name = "CalendarToolStripMenuItem"
        Me.CalendarToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.CalendarToolStripMenuItem.Text = My.Resources.menuStripItemCalendar
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(169, 6)
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(172, 22)
        Me.OptionsToolStripMenuItem.Text = My.Resources.menuStripItemOptions
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContentsToolStripMenuItem, Me.IndexToolStripMenuItem, Me.SearchToolStripMenuItem, Me.ToolStripMenuItem8, Me.ValriTecOnlineToolStripMenuItem, Me.ValriTecCommunityForumsToolStripMenuItem, Me.ToolStripMenuItem10, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = My.Resources.menuStripItemHelp
        '
        'ContentsToolStripMenuItem
        '
        Me.ContentsToolStripMenuItem.Name = "ContentsToolStripMenuItem"
        Me.ContentsToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.ContentsToolStripMenuItem.Size = New System.Drawing.Size(304, 22)
        Me.ContentsToolStripMenuItem.Text = My.Resources.menuStripItemContents
        '
        'IndexToolStripMenuItem
        '
        Me.IndexToolStripMenuItem.Name = "IndexToolStripMenuItem"
        Me.IndexToolStripMenuItem.Size = New System.Drawing.Size(304, 22)
        Me.IndexToolStripMenuItem.Text = My.Resources.menuStripItemIndex
        '
        'SearchToolStripMenuItem
        '
        Me.SearchToolStripMenuItem.Name = "SearchToolStripMenuItem"
        Me.SearchToolStripMenuItem.Size = New System.Drawing.Size(304, 22)
        Me.SearchToolStripMenuItem.Text = My.Resources.menuStripItemSearch
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(301, 6)
        '
        'ValriTecOnlineToolStripMenuItem
        '
        Me.ValriTecOnlineToolStripMenuItem.Name = "ValriTecOnlineToolStripMenuItem"
        Me.ValriTecOnlineToolStripMenuItem.Size = New System.Drawing.Size(304, 22)
        Me.ValriTecOnlineToolStripMenuItem.Text = My.Resources.menuStripItemWebsite
        '
        'ValriTecCommunityForumsToolStripMenuItem
        '
        Me.ValriTecCommunityForumsToolStripMenuItem.Name = "ValriTecCommunityForumsToolStripMenuItem"
        Me.ValriTecCommunityForumsToolStripMenuItem.Size = New System.Drawing.Size(304, 22)
        Me.ValriTecCommunityForumsToolStripMenuItem.Text = My.Resources.menuStripItemForums
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(301, 6)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(304, 22)
        Me.AboutToolStripMenuItem.Text = "&About WelreNia..."
        '
        'ToolStripWorkspace
        '
        Me.ToolStripWorkspace.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStripWorkspace.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewCustomToolStripButton, Me.OpenToolStripButton, Me.SaveToolStripButton, Me.ToolStripSeparator1, Me.PageSetupToolStripButton, Me.PrintToolStripButton, Me.ToolStripSeparator2, Me.GenerateToolStripButton, Me.EditToolStripButton, Me.ToolStripSeparator3, Me.CardSheetsToolStripButton, Me.CallSheetsToolStripButton, Me.ToolStripSeparator4, Me.FirstPageToolStripButton, Me.PreviousPageToolStripButton, Me.NextPageToolStripButton, Me.LastPageToolStripButton, Me.ToolStripSeparator5, Me.ZoomOutToolStripButton, Me.ZoomToolStripComboBox, Me.ZoomInToolStripButton, Me.ToolStripSeparator6, Me.FontToolStripComboBox, Me.FontSizeToolStripComboBox, Me.FontBoldToolStripButton, Me.FontItalicToolStripButton, Me.FontColorToolStripButton, Me.ToolStripSeparator7, Me.LineColorToolStripButton, Me.LineWidthToolStripDropDownButton})
        Me.ToolStripWorkspace.Location = New System.Drawing.Point(0, 24)
        Me.ToolStripWorkspace.Name = "ToolStripWorkspace"
        Me.ToolStripWorkspace.Padding = New System.Windows.Forms.Padding(0)
        Me.ToolStripWorkspace.Size = New System.Drawing.Size(907, 25)
        Me.ToolStripWorkspace.TabIndex = 21
        '
        'NewCustomToolStripButton
        '
        Me.NewCustomToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewCustomToolStripButton.Image = My.Resources.icon_16_newCustom
        Me.NewCustomToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NewCustomToolStripButton.Name = "NewCustomToolStripButton"
        Me.NewCustomToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.NewCustomToolStripButton.Text = My.Resources.menuStripItemNewCustom
        '
        'OpenToolStripButton
        '
        Me.OpenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenToolStripButton.Image = My.Resources.icon_16_open
        Me.OpenToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.OpenToolStripButton.Name = "OpenToolStripButton"
        Me.OpenToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.OpenToolStripButton.Text = My.Resources.menuStripItemOpen
        '
        'SaveToolStripButton
        '
        Me.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveToolStripButton.Image = My.Resources.icon_16_save
        Me.SaveToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        Me.SaveToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.SaveToolStripButton.Text = My.Resources.menuStripItemSave
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'PageSetupToolStripButton
        '
        Me.PageSetupToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PageSetupToolStripButton.Image = My.Resources.icon_16_pageSetup
        Me.PageSetupToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PageSetupToolStripButton.Name = "PageSetupToolStripButton"
        Me.PageSetupToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.PageSetupToolStripButton.Text = My.Resources.menuStripItemPageSetup
        '
        'PrintToolStripButton
        '
        Me.PrintToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintToolStripButton.Image = My.Resources.icon_16_print
        Me.PrintToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintToolStripButton.Name = "PrintToolStripButton"
        Me.PrintToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.PrintToolStripButton.Text = My.Resources.menuStripItemPrint
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'GenerateToolStripButton
        '
        Me.GenerateToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.GenerateToolStripButton.Image = My.Resources.icon_16_generate
        Me.GenerateToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.GenerateToolStripButton.Name = "GenerateToolStripButton"
        Me.GenerateToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.GenerateToolStripButton.Text = My.Resources.menuStripItemGenerate
        '
        'EditToolStripButton
        '
        Me.EditToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.EditToolStripButton.Image = My.Resources.icon_16_edit
        Me.EditToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EditToolStripButton.Name = "EditToolStripButton"
        Me.EditToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.EditToolStripButton.Text = My.Resources.menuStripItemOpenInEditMode
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'CardSheetsToolStripButton
        '
        Me.CardSheetsToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CardSheetsToolStripButton.Image = My.Resources.icon_16_cardSheet
        Me.CardSheetsToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CardSheetsToolStripButton.Name = "CardSheetsToolStripButton"
        Me.CardSheetsToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.CardSheetsToolStripButton.Text = My.Resources.menuStripItemCardSheets
        '
        'CallSheetsToolStripButton
        '
        Me.CallSheetsToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.CallSheetsToolStripButton.Image = My.Resources.icon_16_callSheet
        Me.CallSheetsToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CallSheetsToolStripButton.Name = "CallSheetsToolStripButton"
        Me.CallSheetsToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.CallSheetsToolStripButton.Text = My.Resources.menuStripItemCallSheets
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'FirstPageToolStripButton
        '
        Me.FirstPageToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.FirstPageToolStripButton.Image = My.Resources.icon_16_firstPage
        Me.FirstPageToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FirstPageToolStripButton.Name = "FirstPageToolStripButton"
        Me.FirstPageToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.FirstPageToolStripButton.Text = My.Resources.menuStripItemFirstPage
        '
        'PreviousPageToolStripButton
        '
        Me.PreviousPageToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PreviousPageToolStripButton.Image = My.Resources.icon_16_previousPage
        Me.PreviousPageToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PreviousPageToolStripButton.Name = "PreviousPageToolStripButton"
        Me.PreviousPageToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.PreviousPageToolStripButton.Text = My.Resources.menuStripItemPreviousPage
        '
        'NextPageToolStripButton
        '
        Me.NextPageToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NextPageToolStripButton.Image = My.Resources.icon_16_nextPage
        Me.NextPageToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NextPageToolStripButton.Name = "NextPageToolStripButton"
        Me.NextPageToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.NextPageToolStripButton.Text = My.Resources.menuStripItemNextPage
        '
        'LastPageToolStripButton
        '
        Me.LastPageToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.LastPageToolStripButton.Image = My.Resources.icon_16_lastPage
        Me.LastPageToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.LastPageToolStripButton.Name = "LastPageToolStripButton"
        Me.LastPageToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.LastPageToolStripButton.Text = My.Resources.menuStripItemLastPage
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        'ZoomOutToolStripButton
        '
        Me.ZoomOutToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ZoomOutToolStripButton.Image = My.Resources.icon_16_zoomOut
        Me.ZoomOutToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ZoomOutToolStripButton.Name = "ZoomOutToolStripButton"
        Me.ZoomOutToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.ZoomOutToolStripButton.Text = My.Resources.menuStripItemZoomOut
        '
        'ZoomToolStripComboBox
        '
        Me.ZoomToolStripComboBox.AutoSize = False
        Me.ZoomToolStripComboBox.BackColor = System.Drawing.Color.White
        Me.ZoomToolStripComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ZoomToolStripComboBox.Name = "ZoomToolStripComboBox"
        Me.ZoomToolStripComboBox.Size = New System.Drawing.Size(60, 21)
        Me.ZoomToolStripComboBox.ToolTipText = My.Resources.menuStripItemZoom
        '
        'ZoomInToolStripButton
        '
        Me.ZoomInToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ZoomInToolStripButton.Image = My.Resources.icon_16_zoomIn
        Me.ZoomInToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ZoomInToolStripButton.Name = "ZoomInToolStripButton"
        Me.ZoomInToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.ZoomInToolStripButton.Text = My.Resources.menuStripItemZoomIn
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'FontToolStripComboBox
        '
        Me.FontToolStripComboBox.AutoSize = False
        Me.FontToolStripComboBox.BackColor = System.Drawing.Color.White
        Me.FontToolStripComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FontToolStripComboBox.Name = "FontToolStripComboBox"
        Me.FontToolStripComboBox.Size = New System.Drawing.Size(150, 21)
        Me.FontToolStripComboBox.ToolTipText = My.Resources.menuStripItemFont
        '
        'FontSizeToolStripComboBox
        '
        Me.FontSizeToolStripComboBox.AutoSize = False
        Me.FontSizeToolStripComboBox.BackColor = System.Drawing.Color.White
        Me.FontSizeToolStripComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FontSizeToolStripComboBox.DropDownWidth = 50
        Me.FontSizeToolStripComboBox.Name = "FontSizeToolStripComboBox"
        Me.FontSizeToolStripComboBox.Size = New System.Drawing.Size(50, 21)
        Me.FontSizeToolStripComboBox.ToolTipText = My.Resources.menuStripItemFontSize
        '
        'FontBoldToolStripButton
        '
        Me.FontBoldToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.FontBoldToolStripButton.Image = My.Resources.icon_16_bold
        Me.FontBoldToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FontBoldToolStripButton.Name = "FontBoldToolStripButton"
        Me.FontBoldToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.FontBoldToolStripButton.Text = My.Resources.menuStripItemBold
        '
        'FontItalicToolStripButton
        '
        Me.FontItalicToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.FontItalicToolStripButton.Image = My.Resources.icon_16_italic
        Me.FontItalicToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FontItalicToolStripButton.Name = "FontItalicToolStripButton"
        Me.FontItalicToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.FontItalicToolStripButton.Text = My.Resources.menuStripItemItalic
        '
        'FontColorToolStripButton
        '
        Me.FontColorToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.FontColorToolStripButton.Image = My.Resources.icon_16_fontColor
        Me.FontColorToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FontColorToolStripButton.Name = "FontColorToolStripButton"
        Me.FontColorToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.FontColorToolStripButton.Text = My.Resources.menuStripItemFontColor
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
        '
        'LineColorToolStripButton
        '
        Me.LineColorToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.LineColorToolStripButton.Image = My.Resources.icon_16_lineColor
        Me.LineColorToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.LineColorToolStripButton.Name = "LineColorToolStripButton"
        Me.LineColorToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.LineColorToolStripButton.Text = My.Resources.menuStripItemLineColor
        '
        'LineWidthToolStripDropDownButton
        '
        Me.LineWidthToolStripDropDownButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.LineWidthToolStripDropDownButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LineWidthPoints1ToolStripMenuItem, Me.LineWidthPoints2ToolStripMenuItem, Me.LineWidthPoints3ToolStripMenuItem, Me.LineWidthPoints4ToolStripMenuItem})
        Me.LineWidthToolStripDropDownButton.Image = My.Resources.icon_16_lineWidth
        Me.LineWidthToolStripDropDownButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.LineWidthToolStripDropDownButton.Name = "LineWidthToolStripDropDownButton"
        Me.LineWidthToolStripDropDownButton.Size = New System.Drawing.Size(29, 22)
        Me.LineWidthToolStripDropDownButton.Text = My.Resources.menuStripItemLineWidth
        '
        'LineWidthPoints1ToolStripMenuItem
        '
        Me.LineWidthPoints1ToolStripMenuItem.Image = My.Resources.icon_16_line1point
        Me.LineWidthPoints1ToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.LineWidthPoints1ToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.LineWidthPoints1ToolStripMenuItem.Name = "LineWidthPoints1ToolStripMenuItem"
        Me.LineWidthPoints1ToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.LineWidthPoints1ToolStripMenuItem.Text = My.Resources.menuStripItem1Point
        '
        'LineWidthPoints2ToolStripMenuItem
        '
        Me.LineWidthPoints2ToolStripMenuItem.Image = My.Resources.icon_16_line2points
        Me.LineWidthPoints2ToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.LineWidthPoints2ToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.LineWidthPoints2ToolStripMenuItem.Name = "LineWidthPoints2ToolStripMenuItem"
        Me.LineWidthPoints2ToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.LineWidthPoints2ToolStripMenuItem.Text = My.Resources.menuStripItem2Points
        '
        'LineWidthPoints3ToolStripMenuItem
        '
        Me.LineWidthPoints3ToolStripMenuItem.Image = My.Resources.icon_16_line3points
        Me.LineWidthPoints3ToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.LineWidthPoints3ToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.LineWidthPoints3ToolStripMenuItem.Name = "LineWidthPoints3ToolStripMenuItem"
        Me.LineWidthPoints3ToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.LineWidthPoints3ToolStripMenuItem.Text = My.Resources.menuStripItem3Points
        '
        'LineWidthPoints4ToolStripMenuItem
        '
        Me.LineWidthPoints4ToolStripMenuItem.Image = My.Resources.icon_16_line4points
        Me.LineWidthPoints4ToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.LineWidthPoints4ToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.LineWidthPoints4ToolStripMenuItem.Name = "LineWidthPoints4ToolStripMenuItem"
        Me.LineWidthPoints4ToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.LineWidthPoints4ToolStripMenuItem.Text = My.Resources.menuStripItem4Points
        '
        'WorkspaceStatusStrip
        '
        Me.WorkspaceStatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabelSpacer1, Me.ToolStripStatusLabelPage, Me.ToolStripStatusLabelSpacer2, Me.ToolStripStatusLabelDate})
        Me.WorkspaceStatusStrip.Location = New System.Drawing.Point(0, 670)
        Me.WorkspaceStatusStrip.Name = "WorkspaceStatusStrip"
        Me.WorkspaceStatusStrip.Size = New System.Drawing.Size(907, 22)
        Me.WorkspaceStatusStrip.TabIndex = 22
        '
        'ToolStripStatusLabelSpacer1
        '
        Me.ToolStripStatusLabelSpacer1.AutoSize = False
        Me.ToolStripStatusLabelSpacer1.Name = "ToolStripStatusLabelSpacer1"
        Me.ToolStripStatusLabelSpacer1.Size = New System.Drawing.Size(210, 17)
        '
        'ToolStripStatusLabelPage
        '
        Me.ToolStripStatusLabelPage.AutoSize = False
        Me.ToolStripStatusLabelPage.BorderSides = CType((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabelPage.Name = "ToolStripStatusLabelPage"
        Me.ToolStripStatusLabelPage.Size = New System.Drawing.Size(80, 17)
        '
        'ToolStripStatusLabelSpacer2
        '
        Me.ToolStripStatusLabelSpacer2.Name = "ToolStripStatusLabelSpacer2"
        Me.ToolStripStatusLabelSpacer2.Size = New System.Drawing.Size(422, 17)
        Me.ToolStripStatusLabelSpacer2.Spring = True
        '
        'ToolStripStatusLabelDate
        '
        Me.ToolStripStatusLabelDate.AutoSize = False
        Me.ToolStripStatusLabelDate.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Left
        Me.ToolStripStatusLabelDate.Name = "ToolStripStatusLabelDate"
        Me.ToolStripStatusLabelDate.Size = New System.Drawing.Size(180, 17)
        '
        'imglstOperands
        '
        Me.imglstOperands.ImageStream = CType(resources.GetObject("imglstOperands.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imglstOperands.TransparentColor = System.Drawing.Color.Transparent
        Me.imglstOperands.Images.SetKeyName(0, "")
        Me.imglstOperands.Images.SetKeyName(1, "")
        Me.imglstOperands.Images.SetKeyName(2, "")
        Me.imglstOperands.Images.SetKeyName(3, "")
        '
        'SplitterActivities
        '
        Me.SplitterActivities.Location = New System.Drawing.Point(197, 49)
        Me.SplitterActivities.Name = "SplitterActivities"
        Me.SplitterActivities.Size = New System.Drawing.Size(5, 621)
        Me.SplitterActivities.TabIndex = 23
        Me.SplitterActivities.TabStop = False
        '
        'Workspace
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.ClientSize = New System.Drawing.Size(907, 692)
        Me.Controls.Add(Me.PanelTabBase)
        Me.Controls.Add(Me.SplitterActivities)
        Me.Controls.Add(Me.PanelActivities)
        Me.Controls.Add(Me.PanelActivitiesHidden)
        Me.Controls.Add(Me.WorkspaceStatusStrip)
        Me.Controls.Add(Me.ToolStripWorkspace)
        Me.Controls.Add(Me.MenuStripWorkspace)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "Workspace"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "WelreNia"
        Me.PanelTabBase.ResumeLayout(False)
        Me.PanelActivities.ResumeLayout(False)
        Me.PanelActivitiesTreeView.ResumeLayout(False)
        Me.PanelActivitiesTitleBorder.ResumeLayout(False)
        Me.PanelActivitiesHidden.ResumeLayout(False)
        Me.PanelHideRightTitle.ResumeLayout(False)
        CType(Me.PictureBoxStartPageImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStripWorkspace.ResumeLayout(False)
        Me.MenuStripWorkspace.PerformLayout()
        Me.ToolStripWorkspace.ResumeLayout(False)
        Me.ToolStripWorkspace.PerformLayout()
        Me.WorkspaceStatusStrip.ResumeLayout(False)
        Me.WorkspaceStatusStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
End Namespace
