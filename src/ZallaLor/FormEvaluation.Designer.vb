Namespace ZallaLor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormEvaluation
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
        Me.ButtonOk = New System.Windows.Forms.Button
        Me.LabelText1 = New System.Windows.Forms.Label
        Me.ButtonBuy = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'ButtonOk
        '
        Me.ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonOk.Location = New System.Drawing.Point(230, 54)
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOk.TabIndex = 0
        Me.ButtonOk.Text = "OK"
        Me.ButtonOk.UseVisualStyleBackColor = True
        '
        'LabelText1
        '
        Me.LabelText1.Location = New System.Drawing.Point(12, 9)
        Me.LabelText1.Name = "LabelText1"
        Me.LabelText1.Size = New System.Drawing.Size(314, 39)
        Me.LabelText1.TabIndex = 1
        Me.LabelText1.Text = "This bingo game will print with banners. To evaluate a bingo game without banners" & _
            ", please try the Roman Numerals game. "
        '
        'ButtonBuy
        '
        Me.ButtonBuy.Location = New System.Drawing.Point(149, 54)
        Me.ButtonBuy.Name = "ButtonBuy"
        Me.ButtonBuy.Size = New System.Drawing.Size(75, 23)
        Me.ButtonBuy.TabIndex = 2
        Me.ButtonBuy.Text = "Buy Now"
        Me.ButtonBuy.UseVisualStyleBackColor = True
        '
        'FormEvaluation
        '
        Me.AcceptButton = Me.ButtonOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(317, 89)
        Me.Controls.Add(Me.ButtonBuy)
        Me.Controls.Add(Me.LabelText1)
        Me.Controls.Add(Me.ButtonOk)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormEvaluation"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Evaluation"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonOk As System.Windows.Forms.Button
    Friend WithEvents LabelText1 As System.Windows.Forms.Label
    Friend WithEvents ButtonBuy As System.Windows.Forms.Button
End Class
End Namespace
