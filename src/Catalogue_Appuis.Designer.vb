<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Catalogue_Appuis
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.nom = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.dx = New System.Windows.Forms.CheckBox
        Me.dy = New System.Windows.Forms.CheckBox
        Me.dz = New System.Windows.Forms.CheckBox
        Me.rx = New System.Windows.Forms.CheckBox
        Me.ry = New System.Windows.Forms.CheckBox
        Me.rz = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.kdx = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.kdy = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.kdz = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.krx = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.kry = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.krz = New System.Windows.Forms.TextBox
        Me.Modifier = New System.Windows.Forms.Button
        Me.Supprimer = New System.Windows.Forms.Button
        Me.nouveau = New System.Windows.Forms.Button
        Me.fermer = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Appuis"
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(80, 12)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(180, 290)
        Me.ListBox1.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(290, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(22, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Nom"
        '
        'nom
        '
        Me.nom.Location = New System.Drawing.Point(490, 12)
        Me.nom.Name = "nom"
        Me.nom.Size = New System.Drawing.Size(150, 20)
        Me.nom.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(290, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(52, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Blocages"
        '
        'dx
        '
        Me.dx.AutoSize = True
        Me.dx.Location = New System.Drawing.Point(290, 65)
        Me.dx.Name = "dx"
        Me.dx.Size = New System.Drawing.Size(41, 17)
        Me.dx.TabIndex = 5
        Me.dx.Text = "DX"
        Me.dx.UseVisualStyleBackColor = True
        '
        'dy
        '
        Me.dy.AutoSize = True
        Me.dy.Location = New System.Drawing.Point(345, 65)
        Me.dy.Name = "dy"
        Me.dy.Size = New System.Drawing.Size(41, 17)
        Me.dy.TabIndex = 6
        Me.dy.Text = "DY"
        Me.dy.UseVisualStyleBackColor = True
        '
        'dz
        '
        Me.dz.AutoSize = True
        Me.dz.Location = New System.Drawing.Point(400, 65)
        Me.dz.Name = "dz"
        Me.dz.Size = New System.Drawing.Size(41, 17)
        Me.dz.TabIndex = 7
        Me.dz.Text = "DZ"
        Me.dz.UseVisualStyleBackColor = True
        '
        'rx
        '
        Me.rx.AutoSize = True
        Me.rx.Location = New System.Drawing.Point(455, 65)
        Me.rx.Name = "rx"
        Me.rx.Size = New System.Drawing.Size(41, 17)
        Me.rx.TabIndex = 8
        Me.rx.Text = "RX"
        Me.rx.UseVisualStyleBackColor = True
        '
        'ry
        '
        Me.ry.AutoSize = True
        Me.ry.Location = New System.Drawing.Point(510, 65)
        Me.ry.Name = "ry"
        Me.ry.Size = New System.Drawing.Size(41, 17)
        Me.ry.TabIndex = 9
        Me.ry.Text = "RY"
        Me.ry.UseVisualStyleBackColor = True
        '
        'rz
        '
        Me.rz.AutoSize = True
        Me.rz.Location = New System.Drawing.Point(565, 65)
        Me.rz.Name = "rz"
        Me.rz.Size = New System.Drawing.Size(41, 17)
        Me.rz.TabIndex = 10
        Me.rz.Text = "RZ"
        Me.rz.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(290, 95)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(106, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Raideur DX (N/mm)"
        '
        'kdx
        '
        Me.kdx.Location = New System.Drawing.Point(490, 92)
        Me.kdx.Name = "kdx"
        Me.kdx.Size = New System.Drawing.Size(100, 20)
        Me.kdx.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(290, 125)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(106, 13)
        Me.Label5.TabIndex = 13
        Me.Label5.Text = "Raideur DY (N/mm)"
        '
        'kdy
        '
        Me.kdy.Location = New System.Drawing.Point(490, 122)
        Me.kdy.Name = "kdy"
        Me.kdy.Size = New System.Drawing.Size(100, 20)
        Me.kdy.TabIndex = 14
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(290, 155)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(106, 13)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "Raideur DZ (N/mm)"
        '
        'kdz
        '
        Me.kdz.Location = New System.Drawing.Point(490, 152)
        Me.kdz.Name = "kdz"
        Me.kdz.Size = New System.Drawing.Size(100, 20)
        Me.kdz.TabIndex = 16
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(290, 185)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(124, 13)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Raideur RX (N.m/rad)"
        '
        'krx
        '
        Me.krx.Location = New System.Drawing.Point(490, 182)
        Me.krx.Name = "krx"
        Me.krx.Size = New System.Drawing.Size(100, 20)
        Me.krx.TabIndex = 18
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(290, 215)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(124, 13)
        Me.Label8.TabIndex = 19
        Me.Label8.Text = "Raideur RY (N.m/rad)"
        '
        'kry
        '
        Me.kry.Location = New System.Drawing.Point(490, 212)
        Me.kry.Name = "kry"
        Me.kry.Size = New System.Drawing.Size(100, 20)
        Me.kry.TabIndex = 20
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(290, 245)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(124, 13)
        Me.Label9.TabIndex = 21
        Me.Label9.Text = "Raideur RZ (N.m/rad)"
        '
        'krz
        '
        Me.krz.Location = New System.Drawing.Point(490, 242)
        Me.krz.Name = "krz"
        Me.krz.Size = New System.Drawing.Size(100, 20)
        Me.krz.TabIndex = 22
        '
        'Modifier
        '
        Me.Modifier.Location = New System.Drawing.Point(90, 320)
        Me.Modifier.Name = "Modifier"
        Me.Modifier.Size = New System.Drawing.Size(120, 23)
        Me.Modifier.TabIndex = 23
        Me.Modifier.Text = "Modifier"
        Me.Modifier.UseVisualStyleBackColor = True
        '
        'Supprimer
        '
        Me.Supprimer.Location = New System.Drawing.Point(230, 320)
        Me.Supprimer.Name = "Supprimer"
        Me.Supprimer.Size = New System.Drawing.Size(120, 23)
        Me.Supprimer.TabIndex = 24
        Me.Supprimer.Text = "Supprimer"
        Me.Supprimer.UseVisualStyleBackColor = True
        '
        'nouveau
        '
        Me.nouveau.Location = New System.Drawing.Point(370, 320)
        Me.nouveau.Name = "nouveau"
        Me.nouveau.Size = New System.Drawing.Size(120, 23)
        Me.nouveau.TabIndex = 25
        Me.nouveau.Text = "Nouvel appui"
        Me.nouveau.UseVisualStyleBackColor = True
        '
        'fermer
        '
        Me.fermer.Location = New System.Drawing.Point(510, 320)
        Me.fermer.Name = "fermer"
        Me.fermer.Size = New System.Drawing.Size(120, 23)
        Me.fermer.TabIndex = 26
        Me.fermer.Text = "Fermer"
        Me.fermer.UseVisualStyleBackColor = True
        '
        'Catalogue_Appuis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(670, 360)
        Me.Controls.Add(Me.fermer)
        Me.Controls.Add(Me.nouveau)
        Me.Controls.Add(Me.Supprimer)
        Me.Controls.Add(Me.Modifier)
        Me.Controls.Add(Me.krz)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.kry)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.krx)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.kdz)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.kdy)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.kdx)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.rz)
        Me.Controls.Add(Me.ry)
        Me.Controls.Add(Me.rx)
        Me.Controls.Add(Me.dz)
        Me.Controls.Add(Me.dy)
        Me.Controls.Add(Me.dx)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.nom)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Catalogue_Appuis"
        Me.Text = "Catalogue_Appuis"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nom As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents dx As System.Windows.Forms.CheckBox
    Friend WithEvents dy As System.Windows.Forms.CheckBox
    Friend WithEvents dz As System.Windows.Forms.CheckBox
    Friend WithEvents rx As System.Windows.Forms.CheckBox
    Friend WithEvents ry As System.Windows.Forms.CheckBox
    Friend WithEvents rz As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents kdx As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents kdy As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents kdz As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents krx As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents kry As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents krz As System.Windows.Forms.TextBox
    Friend WithEvents Modifier As System.Windows.Forms.Button
    Friend WithEvents Supprimer As System.Windows.Forms.Button
    Friend WithEvents nouveau As System.Windows.Forms.Button
    Friend WithEvents fermer As System.Windows.Forms.Button
End Class
