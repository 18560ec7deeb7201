<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Hash
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l’aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l’aide de l’éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Button1 = New System.Windows.Forms.Button
        Me.Textnoncrypte = New System.Windows.Forms.TextBox
        Me.textcrypte = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(57, 66)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Encryptage"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Textnoncrypte
        '
        Me.Textnoncrypte.Location = New System.Drawing.Point(12, 147)
        Me.Textnoncrypte.Name = "Textnoncrypte"
        Me.Textnoncrypte.Size = New System.Drawing.Size(100, 20)
        Me.Textnoncrypte.TabIndex = 1
        '
        'textcrypte
        '
        Me.textcrypte.Location = New System.Drawing.Point(182, 147)
        Me.textcrypte.Name = "textcrypte"
        Me.textcrypte.Size = New System.Drawing.Size(100, 20)
        Me.textcrypte.TabIndex = 2
        '
        'Hash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(636, 417)
        Me.Controls.Add(Me.textcrypte)
        Me.Controls.Add(Me.Textnoncrypte)
        Me.Controls.Add(Me.Button1)
        Me.Name = "Hash"
        Me.Text = "Hash"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Textnoncrypte As System.Windows.Forms.TextBox
    Friend WithEvents textcrypte As System.Windows.Forms.TextBox
End Class
