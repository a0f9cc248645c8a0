<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form4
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
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Black
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(12, 12)
        Me.Button2.Size = New System.Drawing.Size(40, 40)
        Me.Button2.Text = "^0"
        Me.Button2.Name = "Button2"
        Me.Button2.TabIndex = 0
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.Red
        Me.Button3.Location = New System.Drawing.Point(56, 12)
        Me.Button3.Size = New System.Drawing.Size(40, 40)
        Me.Button3.Text = "^1"
        Me.Button3.Name = "Button3"
        Me.Button3.TabIndex = 1
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.Lime
        Me.Button4.Location = New System.Drawing.Point(100, 12)
        Me.Button4.Size = New System.Drawing.Size(40, 40)
        Me.Button4.Text = "^2"
        Me.Button4.Name = "Button4"
        Me.Button4.TabIndex = 2
        '
        'Button5
        '
        Me.Button5.BackColor = System.Drawing.Color.Yellow
        Me.Button5.Location = New System.Drawing.Point(144, 12)
        Me.Button5.Size = New System.Drawing.Size(40, 40)
        Me.Button5.Text = "^3"
        Me.Button5.Name = "Button5"
        Me.Button5.TabIndex = 3
        '
        'Button6
        '
        Me.Button6.BackColor = System.Drawing.Color.Blue
        Me.Button6.ForeColor = System.Drawing.Color.White
        Me.Button6.Location = New System.Drawing.Point(188, 12)
        Me.Button6.Size = New System.Drawing.Size(40, 40)
        Me.Button6.Text = "^4"
        Me.Button6.Name = "Button6"
        Me.Button6.TabIndex = 4
        '
        'Button7
        '
        Me.Button7.BackColor = System.Drawing.Color.Cyan
        Me.Button7.Location = New System.Drawing.Point(232, 12)
        Me.Button7.Size = New System.Drawing.Size(40, 40)
        Me.Button7.Text = "^5"
        Me.Button7.Name = "Button7"
        Me.Button7.TabIndex = 5
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.Magenta
        Me.Button8.Location = New System.Drawing.Point(276, 12)
        Me.Button8.Size = New System.Drawing.Size(40, 40)
        Me.Button8.Text = "^6"
        Me.Button8.Name = "Button8"
        Me.Button8.TabIndex = 6
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.White
        Me.Button9.Location = New System.Drawing.Point(320, 12)
        Me.Button9.Size = New System.Drawing.Size(40, 40)
        Me.Button9.Text = "^7"
        Me.Button9.Name = "Button9"
        Me.Button9.TabIndex = 7
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(260, 60)
        Me.Button1.Size = New System.Drawing.Size(100, 28)
        Me.Button1.Text = "Close"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Name = "Button1"
        Me.Button1.TabIndex = 8
        '
        'Form4
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(372, 100)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form4"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
