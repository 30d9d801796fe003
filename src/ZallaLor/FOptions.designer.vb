Namespace ZallaLor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FOptions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents optDivision1 As System.Windows.Forms.RadioButton
    Friend WithEvents optDivision2 As System.Windows.Forms.RadioButton
    Friend WithEvents optMultiplication1 As System.Windows.Forms.RadioButton
    Friend WithEvents TabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents chkWorksheetSettings As System.Windows.Forms.CheckBox
    Friend WithEvents chkApplicationSettings As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents optMultiplication2 As System.Windows.Forms.RadioButton

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnHelp = New System.Windows.Forms.Button
        Me.optDivision1 = New System.Windows.Forms.RadioButton
        Me.optDivision2 = New System.Windows.Forms.RadioButton
        Me.optMultiplication1 = New System.Windows.Forms.RadioButton
        Me.optMultiplication2 = New System.Windows.Forms.RadioButton
        Me.TabControl = New System.Windows.Forms.TabControl
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.chkWorksheetSettings = New System.Windows.Forms.CheckBox
        Me.chkApplicationSettings = New System.Windows.Forms.CheckBox
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.TabControl.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(98, 253)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = My.Resources.Resources.buttonOK
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(178, 253)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = My.Resources.Resources.buttonCancel
        '
        'btnHelp
        '
        Me.btnHelp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnHelp.Location = New System.Drawing.Point(258, 253)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(75, 23)
        Me.btnHelp.TabIndex = 3
        Me.btnHelp.Text = My.Resources.Resources.buttonHelp
        '
        'optDivision1
        '
        Me.optDivision1.AutoSize = True
        Me.optDivision1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optDivision1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDivision1.Location = New System.Drawing.Point(20, 20)
        Me.optDivision1.Name = "optDivision1"
        Me.optDivision1.Size = New System.Drawing.Size(43, 21)
        Me.optDivision1.TabIndex = 0
        Me.optDivision1.Text = My.Resources.Resources.stringOperatorDivision1
        '
        'optDivision2
        '
        Me.optDivision2.AutoSize = True
        Me.optDivision2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optDivision2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDivision2.Location = New System.Drawing.Point(20, 47)
        Me.optDivision2.Name = "optDivision2"
        Me.optDivision2.Size = New System.Drawing.Size(37, 21)
        Me.optDivision2.TabIndex = 1
        Me.optDivision2.Text = My.Resources.Resources.stringOperatorDivision2
        '
        'optMultiplication1
        '
        Me.optMultiplication1.AutoSize = True
        Me.optMultiplication1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optMultiplication1.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optMultiplication1.Location = New System.Drawing.Point(20, 20)
        Me.optMultiplication1.Name = "optMultiplication1"
        Me.optMultiplication1.Size = New System.Drawing.Size(43, 21)
        Me.optMultiplication1.TabIndex = 0
        Me.optMultiplication1.Text = My.Resources.Resources.stringOperatorMultiplication1
        '
        'optMultiplication2
        '
        Me.optMultiplication2.AutoSize = True
        Me.optMultiplication2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optMultiplication2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optMultiplication2.Location = New System.Drawing.Point(20, 47)
        Me.optMultiplication2.Name = "optMultiplication2"
        Me.optMultiplication2.Size = New System.Drawing.Size(37, 21)
        Me.optMultiplication2.TabIndex = 1
        Me.optMultiplication2.Text = My.Resources.Resources.stringOperatorMultiplcation2
        '
        'TabControl
        '
        Me.TabControl.Controls.Add(Me.TabPage2)
        Me.TabControl.Controls.Add(Me.TabPage1)
        Me.TabControl.Location = New System.Drawing.Point(12, 12)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.SelectedIndex = 0
        Me.TabControl.Size = New System.Drawing.Size(323, 228)
        Me.TabControl.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.Controls.Add(Me.chkWorksheetSettings)
        Me.TabPage2.Controls.Add(Me.chkApplicationSettings)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(315, 202)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Default Resets"
        '
        'chkWorksheetSettings
        '
        Me.chkWorksheetSettings.BackColor = System.Drawing.Color.White
        Me.chkWorksheetSettings.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkWorksheetSettings.Location = New System.Drawing.Point(19, 64)
        Me.chkWorksheetSettings.Name = "chkWorksheetSettings"
        Me.chkWorksheetSettings.Size = New System.Drawing.Size(288, 36)
        Me.chkWorksheetSettings.TabIndex = 1
        Me.chkWorksheetSettings.Text = "Reset all activity settings to default configuration. (Close all activities prior " & _
            "to reset.)"
        Me.chkWorksheetSettings.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkWorksheetSettings.UseVisualStyleBackColor = False
        '
        'chkApplicationSettings
        '
        Me.chkApplicationSettings.BackColor = System.Drawing.Color.White
        Me.chkApplicationSettings.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkApplicationSettings.Location = New System.Drawing.Point(19, 18)
        Me.chkApplicationSettings.Name = "chkApplicationSettings"
        Me.chkApplicationSettings.Size = New System.Drawing.Size(288, 40)
        Me.chkApplicationSettings.TabIndex = 0
        Me.chkApplicationSettings.Text = "Reset all &application settings to default configuration. (Application must be res" & _
            "tarted after reset.)"
        Me.chkApplicationSettings.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkApplicationSettings.UseVisualStyleBackColor = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(315, 202)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Alternate Operator Symbols"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.optMultiplication1)
        Me.GroupBox2.Controls.Add(Me.optMultiplication2)
        Me.GroupBox2.Location = New System.Drawing.Point(19, 106)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(278, 79)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Multiplication"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.optDivision2)
        Me.GroupBox1.Controls.Add(Me.optDivision1)
        Me.GroupBox1.Location = New System.Drawing.Point(19, 15)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(278, 79)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Division"
        '
        'FOptions
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(347, 288)
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FOptions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Options"
        Me.TabControl.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
