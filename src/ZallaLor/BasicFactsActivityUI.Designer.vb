Namespace ZallaLor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BasicFactsActivityUI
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BasicFactsActivityUI))
        Me.PanelControlsBase = New System.Windows.Forms.Panel
        Me.PanelControls = New System.Windows.Forms.Panel
        Me.GroupBoxActivityContent = New System.Windows.Forms.GroupBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBoxLimitSums = New System.Windows.Forms.TextBox
        Me.TextBoxAdd2High = New System.Windows.Forms.TextBox
        Me.TextBoxAdd2Low = New System.Windows.Forms.TextBox
        Me.TextBoxAdd1High = New System.Windows.Forms.TextBox
        Me.TextBoxAdd1Low = New System.Windows.Forms.TextBox
        Me.CheckBoxLimitSums = New System.Windows.Forms.CheckBox
        Me.CheckBoxAddBasicFacts = New System.Windows.Forms.CheckBox
        Me.CheckBoxAddition = New System.Windows.Forms.CheckBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.TextBoxLimitDifferences = New System.Windows.Forms.TextBox
        Me.TextBoxSub2High = New System.Windows.Forms.TextBox
        Me.TextBoxSub2Low = New System.Windows.Forms.TextBox
        Me.TextBoxSub1High = New System.Windows.Forms.TextBox
        Me.TextBoxSub1Low = New System.Windows.Forms.TextBox
        Me.CheckBoxSubBasicFacts = New System.Windows.Forms.CheckBox
        Me.CheckBoxLimitDifferences = New System.Windows.Forms.CheckBox
        Me.CheckBoxSubtraction = New System.Windows.Forms.CheckBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.TextBoxMult2High = New System.Windows.Forms.TextBox
        Me.TextBoxMult2Low = New System.Windows.Forms.TextBox
        Me.TextBoxMult1High = New System.Windows.Forms.TextBox
        Me.TextBoxMult1Low = New System.Windows.Forms.TextBox
        Me.CheckBoxMultBasicFacts = New System.Windows.Forms.CheckBox
        Me.CheckBoxMultiplication = New System.Windows.Forms.CheckBox
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.TextBoxDiv2High = New System.Windows.Forms.TextBox
        Me.TextBoxDiv2Low = New System.Windows.Forms.TextBox
        Me.TextBoxDiv1High = New System.Windows.Forms.TextBox
        Me.TextBoxDiv1Low = New System.Windows.Forms.TextBox
        Me.CheckBoxDivBasicFacts = New System.Windows.Forms.CheckBox
        Me.CheckBoxDivision = New System.Windows.Forms.CheckBox
        Me.imglstOperands = New System.Windows.Forms.ImageList(Me.components)
        Me.PanelSpacer = New System.Windows.Forms.Panel
        Me.ActivityLayoutSettings = New ZallaLor.ActivityLayoutSettings
        Me.PanelPage = New System.Windows.Forms.Panel
        Me.PictureBoxPage = New System.Windows.Forms.PictureBox
        Me.PanelControlsBase.SuspendLayout()
        Me.PanelControls.SuspendLayout()
        Me.GroupBoxActivityContent.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.PanelPage.SuspendLayout()
        CType(Me.PictureBoxPage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControlsBase
        '
        Me.PanelControlsBase.BackColor = System.Drawing.SystemColors.ControlDark
        Me.PanelControlsBase.Controls.Add(Me.PanelControls)
        Me.PanelControlsBase.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelControlsBase.Location = New System.Drawing.Point(516, 0)
        Me.PanelControlsBase.Name = "PanelControlsBase"
        Me.PanelControlsBase.Padding = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.PanelControlsBase.Size = New System.Drawing.Size(240, 599)
        Me.PanelControlsBase.TabIndex = 2
        '
        'PanelControls
        '
        Me.PanelControls.BackColor = System.Drawing.SystemColors.Control
        Me.PanelControls.Controls.Add(Me.GroupBoxActivityContent)
        Me.PanelControls.Controls.Add(Me.PanelSpacer)
        Me.PanelControls.Controls.Add(Me.ActivityLayoutSettings)
        Me.PanelControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControls.Location = New System.Drawing.Point(1, 0)
        Me.PanelControls.Name = "PanelControls"
        Me.PanelControls.Padding = New System.Windows.Forms.Padding(8)
        Me.PanelControls.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PanelControls.Size = New System.Drawing.Size(238, 599)
        Me.PanelControls.TabIndex = 0
        '
        'GroupBoxActivityContent
        '
        Me.GroupBoxActivityContent.Controls.Add(Me.TabControl1)
        Me.GroupBoxActivityContent.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBoxActivityContent.Location = New System.Drawing.Point(8, 244)
        Me.GroupBoxActivityContent.Name = "GroupBoxActivityContent"
        Me.GroupBoxActivityContent.Padding = New System.Windows.Forms.Padding(3, 8, 3, 3)
        Me.GroupBoxActivityContent.Size = New System.Drawing.Size(222, 199)
        Me.GroupBoxActivityContent.TabIndex = 2
        Me.GroupBoxActivityContent.TabStop = False
        Me.GroupBoxActivityContent.Text = "Activity Content Settings"
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.ImageList = Me.imglstOperands
        Me.TabControl1.ItemSize = New System.Drawing.Size(28, 22)
        Me.TabControl1.Location = New System.Drawing.Point(3, 21)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(2, 3)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(216, 175)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.TextBoxLimitSums)
        Me.TabPage1.Controls.Add(Me.TextBoxAdd2High)
        Me.TabPage1.Controls.Add(Me.TextBoxAdd2Low)
        Me.TabPage1.Controls.Add(Me.TextBoxAdd1High)
        Me.TabPage1.Controls.Add(Me.TextBoxAdd1Low)
        Me.TabPage1.Controls.Add(Me.CheckBoxLimitSums)
        Me.TabPage1.Controls.Add(Me.CheckBoxAddBasicFacts)
        Me.TabPage1.Controls.Add(Me.CheckBoxAddition)
        Me.TabPage1.ImageIndex = 0
        Me.TabPage1.Location = New System.Drawing.Point(4, 26)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(208, 145)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(165, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "High"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(129, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(27, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Low"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 68)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Addend 2:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(3, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Addend 1:"
        '
        'TextBoxLimitSums
        '
        Me.TextBoxLimitSums.Location = New System.Drawing.Point(132, 115)
        Me.TextBoxLimitSums.MaxLength = 3
        Me.TextBoxLimitSums.Name = "TextBoxLimitSums"
        Me.TextBoxLimitSums.Size = New System.Drawing.Size(30, 20)
        Me.TextBoxLimitSums.TabIndex = 11
        '
        'TextBoxAdd2High
        '
        Me.TextBoxAdd2High.Location = New System.Drawing.Point(168, 65)
        Me.TextBoxAdd2High.MaxLength = 3
        Me.TextBoxAdd2High.Name = "TextBoxAdd2High"
        Me.TextBoxAdd2High.Size = New System.Drawing.Size(30, 20)
        Me.TextBoxAdd2High.TabIndex = 8
        '
        'TextBoxAdd2Low
        '
        Me.TextBoxAdd2Low.Location = New System.Drawing.Point(132, 65)
        Me.TextBoxAdd2Low.MaxLength = 3
        Me.TextBoxAdd2Low.Name = "TextBoxAdd2Low"
        Me.TextBoxAdd2Low.Size = New System.Drawing.Size(30, 20)
        Me.TextBoxAdd2Low.TabIndex = 7
        '
        'TextBoxAdd1High
        '
        Me.TextBoxAdd1High.Location = New System.Drawing.Point(168, 39)
        Me.TextBoxAdd1High.MaxLength = 3
        Me.TextBoxAdd1High.Name = "TextBoxAdd1High"
        Me.TextBoxAdd1High.Size = New System.Drawing.Size(30, 20)
        Me.TextBoxAdd1High.TabIndex = 5
        '
        'TextBoxAdd1Low
        '
        Me.TextBoxAdd1Low.Location = New System.Drawing.Point(132, 39)
        Me.TextBoxAdd1Low.MaxLength = 3
        Me.TextBoxAdd1Low.Name = "TextBoxAdd1Low"
        Me.TextBoxAdd1Low.Size = New System.Drawing.Size(30, 20)
        Me.TextBoxAdd1Low.TabIndex = 4
        '
        'CheckBoxLimitSums
        '
        Me.CheckBoxLimitSums.AutoSize = True
        Me.CheckBoxLimitSums.Location = New System.Drawing.Point(6, 118)
        Me.CheckBoxLimitSums.Name = "CheckBoxLimitSums"
        Me.CheckBoxLimitSums.Size = New System.Drawing.Size(89, 17)
        Me.CheckBoxLimitSums.TabIndex = 10
        Me.CheckBoxLimitSums.Text = My.Resources.Resources.checkBoxLimitSumsTo
        Me.CheckBoxLimitSums.UseVisualStyleBackColor = True
        '
        'CheckBoxAddBasicFacts
        '
        Me.CheckBoxAddBasicFacts.AutoSize = True
        Me.CheckBoxAddBasicFacts.Location = New System.Drawing.Point(6, 95)
        Me.CheckBoxAddBasicFacts.Name = "CheckBoxAddBasicFacts"
        Me.CheckBoxAddBasicFacts.Size = New System.Drawing.Size(78, 17)
        Me.CheckBoxAddBasicFacts.TabIndex = 9
        Me.CheckBoxAddBasicFacts.Text = My.Resources.Resources.checkBoxBasicFacts
        Me.CheckBoxAddBasicFacts.UseVisualStyleBackColor = True
        '
        'CheckBoxAddition
        '
        Me.CheckBoxAddition.AutoSize = True
        Me.CheckBoxAddition.Location = New System.Drawing.Point(6, 3)
        Me.CheckBoxAddition.Name = "CheckBoxAddition"
        Me.CheckBoxAddition.Size = New System.Drawing.Size(101, 17)
        Me.CheckBoxAddition.TabIndex = 0
        Me.CheckBoxAddition.Text = My.Resources.Resources.checkBoxIncludeAddition
        Me.CheckBoxAddition.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.TextBoxLimitDifferences)
        Me.TabPage2.Controls.Add(Me.TextBoxSub2High)
        Me.TabPage2.Controls.Add(Me.TextBoxSub2Low)
        Me.TabPage2.Controls.Add(Me.TextBoxSub1High)
        Me.TabPage2.Controls.Add(Me.TextBoxSub1Low)
        Me.TabPage2.Controls.Add(Me.CheckBoxSubBasicFacts)
        Me.TabPage2.Controls.Add(Me.CheckBoxLimitDifferences)
        Me.TabPage2.Controls.Add(Me.CheckBoxSubtraction)
        Me.TabPage2.ImageIndex = 1
        Me.TabPage2.Location = New System.Drawing.Point(4, 26)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(208, 145)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(165, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(29, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "High"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(129, 23)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(27, 13)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Low"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(3, 42)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(51, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Minuend:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 68)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(65, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Subtrahend:"
        '
        'TextBoxLimitDifferences
        '
        Me.TextBoxLimitDifferences.Location = New System.Drawing.Point(132, 115)
        Me.TextBoxLimitDifferences.MaxLength = 3
        Me.TextBoxLimitDifferences.Name = "TextBoxLimitDifferences"
        Me.TextBoxLimitDifferences.Size = New System.Drawing.Size(30, 20)
        Me.TextBoxLimitDifferences.TabIndex = 11
        '
        'TextBoxSub2High
        '
        Me.TextBoxSub2High.Location = New System.Drawing.Point(168, 65)
        Me.TextBoxSub2High.MaxLength = 3
        Me.TextBoxSub2High.Name = "TextBoxSub2High"
        Me.TextBoxSub2High.Size = New System.Drawing.Size(30, 20)
        Me.TextBoxSub2High.TabIndex = 8
        '
        'TextBoxSub2Low
        '
        Me.TextBoxSub2Low.Location = New System.Drawing.Point(132, 65)
        Me.TextBoxSub2Low.MaxLength = 3
        Me.TextBoxSub2Low.Name = "TextBoxSub2Low"
        Me.TextBoxSub2Low.Size = New System.Drawing.Size(30, 20)
        Me.TextBoxSub2Low.TabIndex = 7
        '
        'TextBoxSub1High
        '
        Me.TextBoxSub1High.Location = New System.Drawing.Point(168, 39)
        Me.TextBoxSub1High.MaxLength = 3
        Me.TextBoxSub1High.Name = "TextBoxSub1High"
        Me.TextBoxSub1High.Size = New System.Drawing.Size(30, 20)
        Me.TextBoxSub1High.TabIndex = 5
        '
        'TextBoxSub1Low
        '
        Me.TextBoxSub1Low.Location = New System.Drawing.Point(132, 39)
        Me.TextBoxSub1Low.MaxLength = 3
        Me.TextBoxSub1Low.Name = "TextBoxSub1Low"
        Me.TextBoxSub1Low.Size = New System.Drawing.Size(30, 20)
        Me.TextBoxSub1Low.TabIndex = 4
        '
        'CheckBoxSubBasicFacts
        '
        Me.CheckBoxSubBasicFacts.AutoSize = True
        Me.CheckBoxSubBasicFacts.Location = New System.Drawing.Point(6, 95)
        Me.CheckBoxSubBasicFacts.Name = "CheckBoxSubBasicFacts"
        Me.CheckBoxSubBasicFacts.Size = New System.Drawing.Size(81, 17)
        Me.CheckBoxSubBasicFacts.TabIndex = 9
        Me.CheckBoxSubBasicFacts.Text = My.Resources.Resources.stringBasicFacts
        Me.CheckBoxSubBasicFacts.UseVisualStyleBackColor = True
        '
        'CheckBoxLimitDifferences
        '
        Me.CheckBoxLimitDifferences.AutoSize = True
        Me.CheckBoxLimitDifferences.Location = New System.Drawing.Point(6, 118)
        Me.CheckBoxLimitDifferences.Name = "CheckBoxLimitDifferences"
        Me.CheckBoxLimitDifferences.Size = New System.Drawing.Size(114, 17)
        Me.CheckBoxLimitDifferences.TabIndex = 10
        Me.CheckBoxLimitDifferences.Text = My.Resources.Resources.checkBoxLimitDifferencesTo
        Me.CheckBoxLimitDifferences.UseVisualStyleBackColor = True
        '
        'CheckBoxSubtraction
        '
        Me.CheckBoxSubtraction.AutoSize = True
        Me.CheckBoxSubtraction.Location = New System.Drawing.Point(6, 3)
        Me.CheckBoxSubtraction.Name = "CheckBoxSubtraction"
        Me.CheckBoxSubtraction.Size = New System.Drawing.Size(116, 17)
        Me.CheckBoxSubtraction.TabIndex = 0
        Me.CheckBoxSubtraction.Text = My.Resources.Resources.checkBoxIncludeSubtraction
        Me.CheckBoxSubtraction.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.TabPage3.Controls.Add(Me.Label12)
        Me.TabPage3.Controls.Add(Me.TextBoxMult2High)
        Me.TabPage3.Controls.Add(Me.TextBoxMult2Low)
        Me.TabPage3.Controls.Add(Me.TextBoxMult1High)
        Me.TabPage3.Controls.Add(Me.TextBoxMult1Low)
        Me.TabPage3.Controls.Add(Me.CheckBoxMultBasicFacts)
        Me.TabPage3.Controls.Add(Me.CheckBoxMultiplication)
        Me.TabPage3.ImageIndex = 2
        Me.TabPage3.Location = New System.Drawing.Point(4, 26)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(208, 145)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(165, 23)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(29, 13)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "High"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(129, 23)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(27, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Low"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(3, 68)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(49, 13)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Factor 2:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(3, 42)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(49, 13)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "Factor 1:"
        '
        'TextBoxMult2High
        '
        Me.TextBoxMult2High.Location = New System.Drawing.Point(168, 65)
        Me.TextBoxMult2High.MaxLength = 3
        Me.TextBoxMult2High.Name = "TextBoxMult2High"
        Me.TextBoxMult2High.Size = New System.Drawing.Size(30, 20)
        Me.TextBoxMult2High.TabIndex = 8
        '
        'TextBoxMult2Low
        '
        Me.TextBoxMult2Low.Location = New System.Drawing.Point(132, 65)
        Me.TextBoxMult2Low.MaxLength = 3
        Me.TextBoxMult2Low.Name = "TextBoxMult2Low"
        Me.TextBoxMult2Low.Size = New System.Drawing.Size(30, 20)
        Me.TextBoxMult2Low.TabIndex = 7
        '
        'TextBoxMult1High
        '
        Me.TextBoxMult1High.Location = New System.Drawing.Point(168, 39)
        Me.TextBoxMult1High.MaxLength = 3
        Me.TextBoxMult1High.Name = "TextBoxMult1High"
        Me.TextBoxMult1High.Size = New System.Drawing.Size(30, 20)
        Me.TextBoxMult1High.TabIndex = 5
        '
        'TextBoxMult1Low
        '
        Me.TextBoxMult1Low.Location = New System.Drawing.Point(132, 39)
        Me.TextBoxMult1Low.MaxLength = 3
        Me.TextBoxMult1Low.Name = "TextBoxMult1Low"
        Me.TextBoxMult1Low.Size = New System.Drawing.Size(30, 20)
        Me.TextBoxMult1Low.TabIndex = 4
        '
        'CheckBoxMultBasicFacts
        '
        Me.CheckBoxMultBasicFacts.AutoSize = True
        Me.CheckBoxMultBasicFacts.Location = New System.Drawing.Point(6, 95)
        Me.CheckBoxMultBasicFacts.Name = "CheckBoxMultBasicFacts"
        Me.CheckBoxMultBasicFacts.Size = New System.Drawing.Size(78, 17)
        Me.CheckBoxMultBasicFacts.TabIndex = 9
        Me.CheckBoxMultBasicFacts.Text = My.Resources.Resources.checkBoxBasicFacts
        Me.CheckBoxMultBasicFacts.UseVisualStyleBackColor = True
        '
        'CheckBoxMultiplication
        '
        Me.CheckBoxMultiplication.AutoSize = True
        Me.CheckBoxMultiplication.Location = New System.Drawing.Point(6, 3)
        Me.CheckBoxMultiplication.Name = "CheckBoxMultiplication"
        Me.CheckBoxMultiplication.Size = New System.Drawing.Size(124, 17)
        Me.CheckBoxMultiplication.TabIndex = 0
        Me.CheckBoxMultiplication.Text = My.Resources.Resources.checkBoxIncludeMultiplication
        Me.CheckBoxMultiplication.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Label13)
        Me.TabPage4.Controls.Add(Me.Label14)
        Me.TabPage4.Controls.Add(Me.Label15)
        Me.TabPage4.Controls.Add(Me.Label16)
        Me.TabPage4.Controls.Add(Me.TextBoxDiv2High)
        Me.TabPage4.Controls.Add(Me.TextBoxDiv2Low)
        Me.TabPage4.Controls.Add(Me.TextBoxDiv1High)
        Me.TabPage4.Controls.Add(Me.TextBoxDiv1Low)
        Me.TabPage4.Controls.Add(Me.CheckBoxDivBasicFacts)
        Me.TabPage4.Controls.Add(Me.CheckBoxDivision)
        Me.TabPage4.ImageIndex = 3
        Me.TabPage4.Location = New System.Drawing.Point(4, 26)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(208, 145)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(165, 23)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(29, 13)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "High"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(129, 23)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(27, 13)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "Low"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(3, 68)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(50, 13)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "Quotient:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(3, 42)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(42, 13)
        Me.Label16.TabIndex = 3
        Me.Label16.Text = "Divisor:"
        '
        'TextBoxDiv2High
        '
        Me.TextBoxDiv2High.Location = New System.Drawing.Point(168, 65)
        Me.TextBoxDiv2High.MaxLength = 3
        Me.TextBoxDiv2High.Name = "TextBoxDiv2High"
        Me.TextBoxDiv2High.Size = New System.Drawing.Size(30, 20)
        Me.TextBoxDiv2High.TabIndex = 8
        '
        'TextBoxDiv2Low
        '
        Me.TextBoxDiv2Low.Location = New System.Drawing.Point(132, 65)
        Me.TextBoxDiv2Low.MaxLength = 3
        Me.TextBoxDiv2Low.Name = "TextBoxDiv2Low"
        Me.TextBoxDiv2Low.Size = New System.Drawing.Size(30, 20)
        Me.TextBoxDiv2Low.TabIndex = 7
        '
        'TextBoxDiv1High
        '
        Me.TextBoxDiv1High.Location = New System.Drawing.Point(168, 39)
        Me.TextBoxDiv1High.MaxLength = 3
        Me.TextBoxDiv1High.Name = "TextBoxDiv1High"
        Me.TextBoxDiv1High.Size = New System.Drawing.Size(30, 20)
        Me.TextBoxDiv1High.TabIndex = 5
        '
        'TextBoxDiv1Low
        '
        Me.TextBoxDiv1Low.Location = New System.Drawing.Point(132, 39)
        Me.TextBoxDiv1Low.MaxLength = 3
        Me.TextBoxDiv1Low.Name = "TextBoxDiv1Low"
        Me.TextBoxDiv1Low.Size = New System.Drawing.Size(30, 20)
        Me.TextBoxDiv1Low.TabIndex = 4
        '
        'CheckBoxDivBasicFacts
        '
        Me.CheckBoxDivBasicFacts.AutoSize = True
        Me.CheckBoxDivBasicFacts.Location = New System.Drawing.Point(6, 95)
        Me.CheckBoxDivBasicFacts.Name = "CheckBoxDivBasicFacts"
        Me.CheckBoxDivBasicFacts.Size = New System.Drawing.Size(78, 17)
        Me.CheckBoxDivBasicFacts.TabIndex = 9
        Me.CheckBoxDivBasicFacts.Text = My.Resources.Resources.checkBoxBasicFacts
        Me.CheckBoxDivBasicFacts.UseVisualStyleBackColor = True
        '
        'CheckBoxDivision
        '
        Me.CheckBoxDivision.AutoSize = True
        Me.CheckBoxDivision.Location = New System.Drawing.Point(6, 3)
        Me.CheckBoxDivision.Name = "CheckBoxDivision"
        Me.CheckBoxDivision.Size = New System.Drawing.Size(99, 17)
        Me.CheckBoxDivision.TabIndex = 0
        Me.CheckBoxDivision.Text = My.Resources.Resources.checkBoxIncludeDivision
        Me.CheckBoxDivision.UseVisualStyleBackColor = True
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
        'PanelSpacer
        '
        Me.PanelSpacer.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelSpacer.Location = New System.Drawing.Point(8, 236)
        Me.PanelSpacer.Name = "PanelSpacer"
        Me.PanelSpacer.Size = New System.Drawing.Size(222, 8)
        Me.PanelSpacer.TabIndex = 1
        '
        'ActivityLayoutSettings
        '
        Me.ActivityLayoutSettings.Dock = System.Windows.Forms.DockStyle.Top
        Me.ActivityLayoutSettings.Location = New System.Drawing.Point(8, 8)
        Me.ActivityLayoutSettings.Name = "ActivityLayoutSettings"
        Me.ActivityLayoutSettings.Size = New System.Drawing.Size(222, 228)
        Me.ActivityLayoutSettings.TabIndex = 0
        '
        'PanelPage
        '
        Me.PanelPage.BackColor = System.Drawing.Color.Lavender
        Me.PanelPage.Controls.Add(Me.PictureBoxPage)
        Me.PanelPage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelPage.Location = New System.Drawing.Point(0, 0)
        Me.PanelPage.Name = "PanelPage"
        Me.PanelPage.Size = New System.Drawing.Size(516, 599)
        Me.PanelPage.TabIndex = 3
        '
        'PictureBoxPage
        '
        Me.PictureBoxPage.BackColor = System.Drawing.Color.White
        Me.PictureBoxPage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxPage.Location = New System.Drawing.Point(10, 10)
        Me.PictureBoxPage.Name = "PictureBoxPage"
        Me.PictureBoxPage.Size = New System.Drawing.Size(442, 552)
        Me.PictureBoxPage.TabIndex = 0
        Me.PictureBoxPage.TabStop = False
        '
        'BasicFactsActivityUI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.PanelPage)
        Me.Controls.Add(Me.PanelControlsBase)
        Me.Name = "BasicFactsActivityUI"
        Me.Size = New System.Drawing.Size(756, 599)
        Me.PanelControlsBase.ResumeLayout(False)
        Me.PanelControls.ResumeLayout(False)
        Me.GroupBoxActivityContent.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.PanelPage.ResumeLayout(False)
        CType(Me.PictureBoxPage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelControlsBase As System.Windows.Forms.Panel
    Friend WithEvents PanelControls As System.Windows.Forms.Panel
    Friend WithEvents PanelPage As System.Windows.Forms.Panel
    Friend WithEvents PictureBoxPage As System.Windows.Forms.PictureBox
    Friend WithEvents ActivityLayoutSettings As ZallaLor.ActivityLayoutSettings
    Friend WithEvents GroupBoxActivityContent As System.Windows.Forms.GroupBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents imglstOperands As System.Windows.Forms.ImageList
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxLimitSums As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxAdd2High As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxAdd2Low As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxAdd1High As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxAdd1Low As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxLimitSums As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxAddBasicFacts As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxAddition As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBoxLimitDifferences As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxSub2High As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxSub2Low As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxSub1High As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxSub1Low As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxSubBasicFacts As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxLimitDifferences As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxSubtraction As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBoxMult2High As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxMult2Low As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxMult1High As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxMult1Low As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxMultBasicFacts As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxMultiplication As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TextBoxDiv2High As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxDiv2Low As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxDiv1High As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxDiv1Low As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxDivBasicFacts As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxDivision As System.Windows.Forms.CheckBox
    Friend WithEvents PanelSpacer As System.Windows.Forms.Panel

End Class
End Namespace
