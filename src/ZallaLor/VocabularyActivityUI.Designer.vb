Namespace ZallaLor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VocabularyActivityUI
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
        Me.PanelControlsBase = New System.Windows.Forms.Panel
        Me.PanelControls = New System.Windows.Forms.Panel
        Me.ActivityLayoutSettings = New ZallaLor.ActivityLayoutSettings
        Me.PanelPage = New System.Windows.Forms.Panel
        Me.PictureBoxPage = New System.Windows.Forms.PictureBox
        Me.PanelControlsBase.SuspendLayout()
        Me.PanelControls.SuspendLayout()
        Me.PanelPage.SuspendLayout()
        CType(Me.PictureBoxPage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelControlsBase
        '
        Me.PanelControlsBase.BackColor = System.Drawing.SystemColors.ControlDark
        Me.PanelControlsBase.Controls.Add(Me.PanelControls)
        Me.PanelControlsBase.Dock = System.Windows.Forms.DockStyle.Right
        Me.PanelControlsBase.Location = New System.Drawing.Point(487, 0)
        Me.PanelControlsBase.Name = "PanelControlsBase"
        Me.PanelControlsBase.Padding = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.PanelControlsBase.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.PanelControlsBase.Size = New System.Drawing.Size(240, 564)
        Me.PanelControlsBase.TabIndex = 5
        '
        'PanelControls
        '
        Me.PanelControls.BackColor = System.Drawing.SystemColors.Control
        Me.PanelControls.Controls.Add(Me.ActivityLayoutSettings)
        Me.PanelControls.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelControls.Location = New System.Drawing.Point(1, 0)
        Me.PanelControls.Name = "PanelControls"
        Me.PanelControls.Padding = New System.Windows.Forms.Padding(8)
        Me.PanelControls.Size = New System.Drawing.Size(238, 564)
        Me.PanelControls.TabIndex = 2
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
        Me.PanelPage.Size = New System.Drawing.Size(487, 564)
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
        'VocabularyActivityUI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.PanelPage)
        Me.Controls.Add(Me.PanelControlsBase)
        Me.Name = "VocabularyActivityUI"
        Me.Size = New System.Drawing.Size(727, 564)
        Me.PanelControlsBase.ResumeLayout(False)
        Me.PanelControls.ResumeLayout(False)
        Me.PanelPage.ResumeLayout(False)
        CType(Me.PictureBoxPage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelControlsBase As System.Windows.Forms.Panel
    Friend WithEvents PanelControls As System.Windows.Forms.Panel
    Friend WithEvents ActivityLayoutSettings As ZallaLor.ActivityLayoutSettings
    Friend WithEvents PanelPage As System.Windows.Forms.Panel
    Friend WithEvents PictureBoxPage As System.Windows.Forms.PictureBox

End Class
End Namespace
