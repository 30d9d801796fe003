Namespace ZallaLor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StartPage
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(StartPage))
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.pnlLine2 = New System.Windows.Forms.Panel
        Me.PanelTopBar2 = New System.Windows.Forms.Panel
        Me.PanelTopBar3 = New System.Windows.Forms.Panel
        Me.PictureBoxThumbnailForums = New System.Windows.Forms.PictureBox
        Me.lblText4 = New System.Windows.Forms.Label
        Me.PictureBoxThumbnailWebsite = New System.Windows.Forms.PictureBox
        Me.clickActivityPictureBox = New System.Windows.Forms.PictureBox
        Me.lblText1 = New System.Windows.Forms.Label
        Me.PictureBoxWatermark = New System.Windows.Forms.PictureBox
        Me.lnkForums = New System.Windows.Forms.LinkLabel
        Me.lnkWebsite = New System.Windows.Forms.LinkLabel
        Me.ToolTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.PictureBoxboxHelpDesk = New System.Windows.Forms.PictureBox
        Me.pnlBorder = New System.Windows.Forms.Panel
        Me.pnlText = New System.Windows.Forms.Panel
        Me.PanelBottomBar1 = New System.Windows.Forms.Panel
        Me.picThumbnailDiagram = New System.Windows.Forms.PictureBox
        Me.lnkLeastYouNeedToKnow = New System.Windows.Forms.LinkLabel
        Me.lblText2 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lnkHelpDesk = New System.Windows.Forms.LinkLabel
        Me.PanelBottomBar2 = New System.Windows.Forms.Panel
        Me.PanelTopBar1 = New System.Windows.Forms.Panel
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxThumbnailForums, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxThumbnailWebsite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.clickActivityPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxWatermark, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxboxHelpDesk, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBorder.SuspendLayout()
        Me.pnlText.SuspendLayout()
        CType(Me.picThumbnailDiagram, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.startpage_faststart
        Me.PictureBox3.Location = New System.Drawing.Point(24, 2)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(123, 30)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 77
        Me.PictureBox3.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(24, 387)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(428, 31)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 75
        Me.PictureBox1.TabStop = False
        '
        'pnlLine2
        '
        Me.pnlLine2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlLine2.BackColor = System.Drawing.Color.PowderBlue
        Me.pnlLine2.BackgroundImage = CType(resources.GetObject("pnlLine2.BackgroundImage"), System.Drawing.Image)
        Me.pnlLine2.Location = New System.Drawing.Point(0, 181)
        Me.pnlLine2.Name = "pnlLine2"
        Me.pnlLine2.Size = New System.Drawing.Size(940, 1)
        Me.pnlLine2.TabIndex = 7
        '
        'PanelTopBar2
        '
        Me.PanelTopBar2.BackColor = System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.PanelTopBar2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTopBar2.Location = New System.Drawing.Point(0, 0)
        Me.PanelTopBar2.Name = "PanelTopBar2"
        Me.PanelTopBar2.Size = New System.Drawing.Size(923, 20)
        Me.PanelTopBar2.TabIndex = 2
        '
        'PanelTopBar3
        '
        Me.PanelTopBar3.BackColor = System.Drawing.Color.Lavender
        Me.PanelTopBar3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTopBar3.Location = New System.Drawing.Point(0, 20)
        Me.PanelTopBar3.Name = "PanelTopBar3"
        Me.PanelTopBar3.Size = New System.Drawing.Size(923, 6)
        Me.PanelTopBar3.TabIndex = 0
        '
        'PictureBoxThumbnailForums
        '
        Me.PictureBoxThumbnailForums.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxThumbnailForums.Image = CType(resources.GetObject("PictureBoxThumbnailForums.Image"), System.Drawing.Image)
        Me.PictureBoxThumbnailForums.Location = New System.Drawing.Point(168, 479)
        Me.PictureBoxThumbnailForums.Name = "PictureBoxThumbnailForums"
        Me.PictureBoxThumbnailForums.Size = New System.Drawing.Size(118, 83)
        Me.PictureBoxThumbnailForums.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxThumbnailForums.TabIndex = 66
        Me.PictureBoxThumbnailForums.TabStop = False
        '
        'lblText4
        '
        Me.lblText4.BackColor = System.Drawing.Color.Transparent
        Me.lblText4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblText4.Location = New System.Drawing.Point(24, 427)
        Me.lblText4.Name = "lblText4"
        Me.lblText4.Size = New System.Drawing.Size(466, 50)
        Me.lblText4.TabIndex = 8
        Me.lblText4.Text = resources.GetString("lblText4.Text")
        '
        'PictureBoxThumbnailWebsite
        '
        Me.PictureBoxThumbnailWebsite.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxThumbnailWebsite.Image = My.Resources.Resources.startpage_website
        Me.PictureBoxThumbnailWebsite.Location = New System.Drawing.Point(24, 479)
        Me.PictureBoxThumbnailWebsite.Name = "PictureBoxThumbnailWebsite"
        Me.PictureBoxThumbnailWebsite.Size = New System.Drawing.Size(118, 83)
        Me.PictureBoxThumbnailWebsite.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxThumbnailWebsite.TabIndex = 63
        Me.PictureBoxThumbnailWebsite.TabStop = False
        '
        'clickActivityPictureBox
        '
        Me.clickActivityPictureBox.Image = My.Resources.Resources.startpage_ClickActivityButton
        Me.clickActivityPictureBox.Location = New System.Drawing.Point(24, 69)
        Me.clickActivityPictureBox.Name = "clickActivityPictureBox"
        Me.clickActivityPictureBox.Size = New System.Drawing.Size(118, 83)
        Me.clickActivityPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.clickActivityPictureBox.TabIndex = 60
        Me.clickActivityPictureBox.TabStop = False
        '
        'lblText1
        '
        Me.lblText1.BackColor = System.Drawing.Color.Transparent
        Me.lblText1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblText1.Location = New System.Drawing.Point(24, 42)
        Me.lblText1.Name = "lblText1"
        Me.lblText1.Size = New System.Drawing.Size(466, 38)
        Me.lblText1.TabIndex = 0
        Me.lblText1.Text = "The quickest way to get started is to simply click on an activity in the Activitie" & _
            "s pane."
        '
        'PictureBoxWatermark
        '
        Me.PictureBoxWatermark.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBoxWatermark.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxWatermark.Image = CType(resources.GetObject("PictureBoxWatermark.Image"), System.Drawing.Image)
        Me.PictureBoxWatermark.Location = New System.Drawing.Point(812, 563)
        Me.PictureBoxWatermark.Name = "PictureBoxWatermark"
        Me.PictureBoxWatermark.Size = New System.Drawing.Size(90, 82)
        Me.PictureBoxWatermark.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxWatermark.TabIndex = 18
        Me.PictureBoxWatermark.TabStop = False
        '
        'lnkForums
        '
        Me.lnkForums.BackColor = System.Drawing.Color.Transparent
        Me.lnkForums.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnkForums.LinkColor = System.Drawing.Color.SteelBlue
        Me.lnkForums.Location = New System.Drawing.Point(168, 564)
        Me.lnkForums.Name = "lnkForums"
        Me.lnkForums.Size = New System.Drawing.Size(118, 19)
        Me.lnkForums.TabIndex = 10
        Me.lnkForums.TabStop = True
        Me.lnkForums.Text = "Forum"
        Me.lnkForums.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lnkWebsite
        '
        Me.lnkWebsite.BackColor = System.Drawing.Color.Transparent
        Me.lnkWebsite.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnkWebsite.LinkColor = System.Drawing.Color.SteelBlue
        Me.lnkWebsite.Location = New System.Drawing.Point(24, 564)
        Me.lnkWebsite.Name = "lnkWebsite"
        Me.lnkWebsite.Size = New System.Drawing.Size(118, 19)
        Me.lnkWebsite.TabIndex = 9
        Me.lnkWebsite.TabStop = True
        Me.lnkWebsite.Text = "Website"
        Me.lnkWebsite.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBoxboxHelpDesk
        '
        Me.PictureBoxboxHelpDesk.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxboxHelpDesk.Image = My.Resources.Resources.startpage_Support
        Me.PictureBoxboxHelpDesk.Location = New System.Drawing.Point(304, 479)
        Me.PictureBoxboxHelpDesk.Name = "PictureBoxboxHelpDesk"
        Me.PictureBoxboxHelpDesk.Size = New System.Drawing.Size(118, 83)
        Me.PictureBoxboxHelpDesk.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxboxHelpDesk.TabIndex = 80
        Me.PictureBoxboxHelpDesk.TabStop = False
        '
        'pnlBorder
        '
        Me.pnlBorder.BackColor = System.Drawing.SystemColors.ControlDark
        Me.pnlBorder.Controls.Add(Me.pnlText)
        Me.pnlBorder.Controls.Add(Me.PanelTopBar3)
        Me.pnlBorder.Controls.Add(Me.PanelTopBar2)
        Me.pnlBorder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBorder.Location = New System.Drawing.Point(0, 6)
        Me.pnlBorder.Name = "pnlBorder"
        Me.pnlBorder.Padding = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.pnlBorder.Size = New System.Drawing.Size(923, 694)
        Me.pnlBorder.TabIndex = 7
        '
        'pnlText
        '
        Me.pnlText.AutoScroll = True
        Me.pnlText.BackColor = System.Drawing.Color.White
        Me.pnlText.Controls.Add(Me.PanelBottomBar1)
        Me.pnlText.Controls.Add(Me.picThumbnailDiagram)
        Me.pnlText.Controls.Add(Me.lnkLeastYouNeedToKnow)
        Me.pnlText.Controls.Add(Me.lblText2)
        Me.pnlText.Controls.Add(Me.Panel4)
        Me.pnlText.Controls.Add(Me.PictureBox2)
        Me.pnlText.Controls.Add(Me.Panel3)
        Me.pnlText.Controls.Add(Me.lnkHelpDesk)
        Me.pnlText.Controls.Add(Me.PictureBoxboxHelpDesk)
        Me.pnlText.Controls.Add(Me.PictureBox3)
        Me.pnlText.Controls.Add(Me.PictureBox1)
        Me.pnlText.Controls.Add(Me.pnlLine2)
        Me.pnlText.Controls.Add(Me.PictureBoxThumbnailForums)
        Me.pnlText.Controls.Add(Me.lblText4)
        Me.pnlText.Controls.Add(Me.PictureBoxThumbnailWebsite)
        Me.pnlText.Controls.Add(Me.clickActivityPictureBox)
        Me.pnlText.Controls.Add(Me.lblText1)
        Me.pnlText.Controls.Add(Me.lnkForums)
        Me.pnlText.Controls.Add(Me.lnkWebsite)
        Me.pnlText.Controls.Add(Me.PanelBottomBar2)
        Me.pnlText.Controls.Add(Me.PictureBoxWatermark)
        Me.pnlText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlText.ForeColor = System.Drawing.SystemColors.ControlText
        Me.pnlText.Location = New System.Drawing.Point(0, 26)
        Me.pnlText.Name = "pnlText"
        Me.pnlText.Size = New System.Drawing.Size(923, 667)
        Me.pnlText.TabIndex = 2
        '
        'PanelBottomBar1
        '
        Me.PanelBottomBar1.BackColor = System.Drawing.Color.Lavender
        Me.PanelBottomBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBottomBar1.Location = New System.Drawing.Point(0, 651)
        Me.PanelBottomBar1.Name = "PanelBottomBar1"
        Me.PanelBottomBar1.Size = New System.Drawing.Size(923, 4)
        Me.PanelBottomBar1.TabIndex = 89
        '
        'picThumbnailDiagram
        '
        Me.picThumbnailDiagram.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picThumbnailDiagram.Image = My.Resources.Resources.startpage_bigPicture
        Me.picThumbnailDiagram.Location = New System.Drawing.Point(24, 262)
        Me.picThumbnailDiagram.Name = "picThumbnailDiagram"
        Me.picThumbnailDiagram.Size = New System.Drawing.Size(118, 83)
        Me.picThumbnailDiagram.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picThumbnailDiagram.TabIndex = 88
        Me.picThumbnailDiagram.TabStop = False
        '
        'lnkLeastYouNeedToKnow
        '
        Me.lnkLeastYouNeedToKnow.BackColor = System.Drawing.Color.Transparent
        Me.lnkLeastYouNeedToKnow.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnkLeastYouNeedToKnow.LinkColor = System.Drawing.Color.SteelBlue
        Me.lnkLeastYouNeedToKnow.Location = New System.Drawing.Point(32, 347)
        Me.lnkLeastYouNeedToKnow.Name = "lnkLeastYouNeedToKnow"
        Me.lnkLeastYouNeedToKnow.Size = New System.Drawing.Size(104, 16)
        Me.lnkLeastYouNeedToKnow.TabIndex = 87
        Me.lnkLeastYouNeedToKnow.TabStop = True
        Me.lnkLeastYouNeedToKnow.Text = "The Big Picture"
        Me.lnkLeastYouNeedToKnow.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblText2
        '
        Me.lblText2.BackColor = System.Drawing.Color.Transparent
        Me.lblText2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.lblText2.Location = New System.Drawing.Point(24, 222)
        Me.lblText2.Name = "lblText2"
        Me.lblText2.Size = New System.Drawing.Size(444, 35)
        Me.lblText2.TabIndex = 86
        Me.lblText2.Text = "For some quick tips that will make creating your first worksheets a snap, take a l" & _
            "ook at the Big Picture."
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackColor = System.Drawing.Color.PowderBlue
        Me.Panel4.BackgroundImage = CType(resources.GetObject("Panel4.BackgroundImage"), System.Drawing.Image)
        Me.Panel4.Location = New System.Drawing.Point(0, 382)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(940, 1)
        Me.Panel4.TabIndex = 85
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.startpage_leastknow
        Me.PictureBox2.Location = New System.Drawing.Point(24, 185)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(356, 32)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 84
        Me.PictureBox2.TabStop = False
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(163, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.Panel3.Location = New System.Drawing.Point(926, 655)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(14, 2)
        Me.Panel3.TabIndex = 83
        Me.Panel3.Visible = False
        '
        'lnkHelpDesk
        '
        Me.lnkHelpDesk.BackColor = System.Drawing.Color.Transparent
        Me.lnkHelpDesk.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.lnkHelpDesk.LinkColor = System.Drawing.Color.SteelBlue
        Me.lnkHelpDesk.Location = New System.Drawing.Point(304, 564)
        Me.lnkHelpDesk.Name = "lnkHelpDesk"
        Me.lnkHelpDesk.Size = New System.Drawing.Size(118, 19)
        Me.lnkHelpDesk.TabIndex = 81
        Me.lnkHelpDesk.TabStop = True
        Me.lnkHelpDesk.Text = "Help Desk"
        Me.lnkHelpDesk.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PanelBottomBar2
        '
        Me.PanelBottomBar2.BackColor = System.Drawing.Color.FromArgb(CType(CType(181, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(206, Byte), Integer))
        Me.PanelBottomBar2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelBottomBar2.Location = New System.Drawing.Point(0, 655)
        Me.PanelBottomBar2.Name = "PanelBottomBar2"
        Me.PanelBottomBar2.Size = New System.Drawing.Size(923, 12)
        Me.PanelBottomBar2.TabIndex = 83
        '
        'PanelTopBar1
        '
        Me.PanelTopBar1.BackColor = System.Drawing.Color.AliceBlue
        Me.PanelTopBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTopBar1.Location = New System.Drawing.Point(0, 0)
        Me.PanelTopBar1.Name = "PanelTopBar1"
        Me.PanelTopBar1.Size = New System.Drawing.Size(923, 6)
        Me.PanelTopBar1.TabIndex = 8
        '
        'StartPage
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.pnlBorder)
        Me.Controls.Add(Me.PanelTopBar1)
        Me.Name = "StartPage"
        Me.Size = New System.Drawing.Size(923, 700)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxThumbnailForums, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxThumbnailWebsite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.clickActivityPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxWatermark, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxboxHelpDesk, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBorder.ResumeLayout(False)
        Me.pnlText.ResumeLayout(False)
        Me.pnlText.PerformLayout()
        CType(Me.picThumbnailDiagram, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlLine2 As System.Windows.Forms.Panel
    Friend WithEvents PanelTopBar2 As System.Windows.Forms.Panel
    Friend WithEvents PanelTopBar3 As System.Windows.Forms.Panel
    Friend WithEvents PictureBoxThumbnailForums As System.Windows.Forms.PictureBox
    Friend WithEvents lblText4 As System.Windows.Forms.Label
    Friend WithEvents PictureBoxThumbnailWebsite As System.Windows.Forms.PictureBox
    Friend WithEvents clickActivityPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents lblText1 As System.Windows.Forms.Label
    Friend WithEvents PictureBoxWatermark As System.Windows.Forms.PictureBox
    Friend WithEvents lnkForums As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkWebsite As System.Windows.Forms.LinkLabel
    Friend WithEvents ToolTips As System.Windows.Forms.ToolTip
    Friend WithEvents PictureBoxboxHelpDesk As System.Windows.Forms.PictureBox
    Friend WithEvents pnlBorder As System.Windows.Forms.Panel
    Friend WithEvents pnlText As System.Windows.Forms.Panel
    Friend WithEvents lnkHelpDesk As System.Windows.Forms.LinkLabel
    Friend WithEvents PanelTopBar1 As System.Windows.Forms.Panel
    Friend WithEvents PanelBottomBar2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents picThumbnailDiagram As System.Windows.Forms.PictureBox
    Friend WithEvents lnkLeastYouNeedToKnow As System.Windows.Forms.LinkLabel
    Friend WithEvents lblText2 As System.Windows.Forms.Label
    Friend WithEvents PanelBottomBar1 As System.Windows.Forms.Panel

End Class
End Namespace
