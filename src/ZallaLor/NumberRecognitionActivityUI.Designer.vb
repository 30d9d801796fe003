Namespace ZallaLor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NumberRecognitionActivityUI
    Inherits System.Windows.Forms.UserControl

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
        Me.PanelControlsBase = New System.Windows.Forms.Panel
        Me.PanelControls = New System.Windows.Forms.Panel
        Me.GroupBoxActivityContent = New System.Windows.Forms.GroupBox
        Me.TextBoxHigh = New System.Windows.Forms.TextBox
        Me.TextBoxLow = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.PanelSpacer = New System.Windows.Forms.Panel
        Me.ActivityLayoutSettings = New ZallaLor.ActivityLayoutSettings
        Me.PanelPage = New System.Windows.Forms.Panel
        Me.PictureBoxPage = New System.Windows.Forms.PictureBox
        Me.PanelControlsBase.SuspendLayout()
        Me.PanelControls.SuspendLayout()
        Me.GroupBoxActivityContent.SuspendLayout()
        Me.PanelPage.SuspendLayout()
        CType(Me.PictureBoxPage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControlsBase
        '
        Me.PanelControlsBase.BackColor = System.Drawing.SystemColors.ControlDark
        Me.PanelControlsBase.Controls.Add(Me.PanelControls)
        Me.PanelControlsBase.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelControlsBase.Location = New System.Drawing.Point(491, 0)
        Me.PanelControlsBase.Name = "PanelControlsBase"
        Me.PanelControlsBase.Padding = New System.Windows.Forms.Padding(1, 1, 1, 0)
        Me.PanelControlsBase.Size = New System.Drawing.Size(240, 611)
        Me.PanelControlsBase.TabIndex = 5
        '
        'PanelControls
        '
        Me.PanelControls.BackColor = System.Drawing.SystemColors.Control
        Me.PanelControls.Controls.Add(Me.GroupBoxActivityContent)
        Me.PanelControls.Controls.Add(Me.PanelSpacer)
        Me.PanelControls.Controls.Add(Me.ActivityLayoutSettings)
        Me.PanelControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControls.Location = New System.Drawing.Point(1, 1)
        Me.PanelControls.Name = "PanelControls"
        Me.PanelControls.Padding = New System.Windows.Forms.Padding(8)
        Me.PanelControls.Size = New System.Drawing.Size(238, 610)
        Me.PanelControls.TabIndex = 0
        '
        'GroupBoxActivityContent
        '
        Me.GroupBoxActivityContent.Controls.Add(Me.TextBoxHigh)
        Me.GroupBoxActivityContent.Controls.Add(Me.TextBoxLow)
        Me.GroupBoxActivityContent.Controls.Add(Me.Label2)
        Me.GroupBoxActivityContent.Controls.Add(Me.Label1)
        Me.GroupBoxActivityContent.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBoxActivityContent.Location = New System.Drawing.Point(8, 244)
        Me.GroupBoxActivityContent.Name = "GroupBoxActivityContent"
        Me.GroupBoxActivityContent.Padding = New System.Windows.Forms.Padding(3, 8, 3, 3)
        Me.GroupBoxActivityContent.Size = New System.Drawing.Size(222, 79)
        Me.GroupBoxActivityContent.TabIndex = 2
        Me.GroupBoxActivityContent.TabStop = False
        Me.GroupBoxActivityContent.Text = "Activity Content Settings"
        '
        'TextBoxHigh
        '
        Me.TextBoxHigh.Location = New System.Drawing.Point(122, 47)
        Me.TextBoxHigh.MaxLength = 4
        Me.TextBoxHigh.Name = "TextBoxHigh"
        Me.TextBoxHigh.Size = New System.Drawing.Size(82, 20)
        Me.TextBoxHigh.TabIndex = 3
        '
        'TextBoxLow
        '
        Me.TextBoxLow.Location = New System.Drawing.Point(122, 21)
        Me.TextBoxLow.MaxLength = 4
        Me.TextBoxLow.Name = "TextBoxLow"
        Me.TextBoxLow.Size = New System.Drawing.Size(82, 20)
        Me.TextBoxLow.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "High range:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Low range:"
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
        Me.PanelPage.Size = New System.Drawing.Size(491, 611)
        Me.PanelPage.TabIndex = 6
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
        'NumberRecognitionActivityUI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.PanelPage)
        Me.Controls.Add(Me.PanelControlsBase)
        Me.Name = "NumberRecognitionActivityUI"
        Me.Size = New System.Drawing.Size(731, 611)
        Me.PanelControlsBase.ResumeLayout(False)
        Me.PanelControls.ResumeLayout(False)
        Me.GroupBoxActivityContent.ResumeLayout(False)
        Me.GroupBoxActivityContent.PerformLayout()
        Me.PanelPage.ResumeLayout(False)
        CType(Me.PictureBoxPage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelControlsBase As System.Windows.Forms.Panel
    Friend WithEvents PanelControls As System.Windows.Forms.Panel
    Friend WithEvents GroupBoxActivityContent As System.Windows.Forms.GroupBox
    Friend WithEvents ActivityLayoutSettings As ZallaLor.ActivityLayoutSettings
    Friend WithEvents PanelPage As System.Windows.Forms.Panel
    Friend WithEvents PictureBoxPage As System.Windows.Forms.PictureBox
    Friend WithEvents TextBoxHigh As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxLow As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PanelSpacer As System.Windows.Forms.Panel
End Class
End Namespace
