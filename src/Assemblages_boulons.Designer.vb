<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Assemblages_boulons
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.nombre = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.diametre_boulons = New System.Windows.Forms.ListBox()
        Me.Label_a = New System.Windows.Forms.Label()
        Me.val_a = New System.Windows.Forms.TextBox()
        Me.Unite_a = New System.Windows.Forms.Label()
        Me.Label_b = New System.Windows.Forms.Label()
        Me.val_b = New System.Windows.Forms.TextBox()
        Me.Unite_b = New System.Windows.Forms.Label()
        Me.Label_h = New System.Windows.Forms.Label()
        Me.val_h = New System.Windows.Forms.TextBox()
        Me.Unite_h = New System.Windows.Forms.Label()
        Me.Label_contrainte_adm_traction = New System.Windows.Forms.Label()
        Me.val_contrainte_adm_traction = New System.Windows.Forms.TextBox()
        Me.Unite_contrainte_adm_traction = New System.Windows.Forms.Label()
        Me.Label_contrainte_adm_cisaillement = New System.Windows.Forms.Label()
        Me.val_contrainte_adm_cisaillement = New System.Windows.Forms.TextBox()
        Me.Unite_contrainte_adm_cisaillement = New System.Windows.Forms.Label()
        Me.Label_N = New System.Windows.Forms.Label()
        Me.val_N = New System.Windows.Forms.TextBox()
        Me.Unite_N = New System.Windows.Forms.Label()
        Me.Label_Vy = New System.Windows.Forms.Label()
        Me.val_Vy = New System.Windows.Forms.TextBox()
        Me.Unite_Vy = New System.Windows.Forms.Label()
        Me.Label_Vz = New System.Windows.Forms.Label()
        Me.val_Vz = New System.Windows.Forms.TextBox()
        Me.Unite_Vz = New System.Windows.Forms.Label()
        Me.Label_Mx = New System.Windows.Forms.Label()
        Me.val_Mx = New System.Windows.Forms.TextBox()
        Me.Unite_Mx = New System.Windows.Forms.Label()
        Me.Label_My = New System.Windows.Forms.Label()
        Me.val_My = New System.Windows.Forms.TextBox()
        Me.Unite_My = New System.Windows.Forms.Label()
        Me.Label_Mz = New System.Windows.Forms.Label()
        Me.val_Mz = New System.Windows.Forms.TextBox()
        Me.Unite_Mz = New System.Windows.Forms.Label()
        Me.calculer = New System.Windows.Forms.Button()
        Me.Bouton_fermer = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.resultats = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Nombre de boulons :"
        '
        'nombre
        '
        Me.nombre.FormattingEnabled = True
        Me.nombre.Items.AddRange(New Object() {"2", "4"})
        Me.nombre.Location = New System.Drawing.Point(150, 12)
        Me.nombre.Name = "nombre"
        Me.nombre.Size = New System.Drawing.Size(60, 30)
        Me.nombre.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Diamètre :"
        '
        'diametre_boulons
        '
        Me.diametre_boulons.FormattingEnabled = True
        Me.diametre_boulons.Items.AddRange(New Object() {"M6", "M8", "M10", "M12", "M14", "M16", "M18", "M20", "M22", "M24", "M27", "M30", "M33", "M36", "M39"})
        Me.diametre_boulons.Location = New System.Drawing.Point(150, 48)
        Me.diametre_boulons.Name = "diametre_boulons"
        Me.diametre_boulons.Size = New System.Drawing.Size(60, 56)
        Me.diametre_boulons.TabIndex = 3
        '
        'Label_a
        '
        Me.Label_a.AutoSize = True
        Me.Label_a.Location = New System.Drawing.Point(12, 153)
        Me.Label_a.Name = "Label_a"
        Me.Label_a.TabIndex = 6
        Me.Label_a.Text = "a = "
        '
        'val_a
        '
        Me.val_a.Location = New System.Drawing.Point(142, 150)
        Me.val_a.Name = "val_a"
        Me.val_a.Size = New System.Drawing.Size(60, 20)
        Me.val_a.TabIndex = 7
        '
        'Unite_a
        '
        Me.Unite_a.AutoSize = True
        Me.Unite_a.Location = New System.Drawing.Point(208, 153)
        Me.Unite_a.Name = "Unite_a"
        Me.Unite_a.TabIndex = 8
        Me.Unite_a.Text = "mm"
        '
        'Label_b
        '
        Me.Label_b.AutoSize = True
        Me.Label_b.Location = New System.Drawing.Point(12, 179)
        Me.Label_b.Name = "Label_b"
        Me.Label_b.TabIndex = 9
        Me.Label_b.Text = "b = "
        '
        'val_b
        '
        Me.val_b.Location = New System.Drawing.Point(142, 176)
        Me.val_b.Name = "val_b"
        Me.val_b.Size = New System.Drawing.Size(60, 20)
        Me.val_b.TabIndex = 10
        '
        'Unite_b
        '
        Me.Unite_b.AutoSize = True
        Me.Unite_b.Location = New System.Drawing.Point(208, 179)
        Me.Unite_b.Name = "Unite_b"
        Me.Unite_b.TabIndex = 11
        Me.Unite_b.Text = "mm"
        '
        'Label_h
        '
        Me.Label_h.AutoSize = True
        Me.Label_h.Location = New System.Drawing.Point(12, 179)
        Me.Label_h.Name = "Label_h"
        Me.Label_h.TabIndex = 12
        Me.Label_h.Text = "H = "
        '
        'val_h
        '
        Me.val_h.Location = New System.Drawing.Point(142, 176)
        Me.val_h.Name = "val_h"
        Me.val_h.Size = New System.Drawing.Size(60, 20)
        Me.val_h.TabIndex = 13
        '
        'Unite_h
        '
        Me.Unite_h.AutoSize = True
        Me.Unite_h.Location = New System.Drawing.Point(208, 179)
        Me.Unite_h.Name = "Unite_h"
        Me.Unite_h.TabIndex = 14
        Me.Unite_h.Text = "mm"
        '
        'Label_contrainte_adm_traction
        '
        Me.Label_contrainte_adm_traction.AutoSize = True
        Me.Label_contrainte_adm_traction.Location = New System.Drawing.Point(12, 205)
        Me.Label_contrainte_adm_traction.Name = "Label_contrainte_adm_traction"
        Me.Label_contrainte_adm_traction.TabIndex = 15
        Me.Label_contrainte_adm_traction.Text = "σ adm traction = "
        '
        'val_contrainte_adm_traction
        '
        Me.val_contrainte_adm_traction.Location = New System.Drawing.Point(142, 202)
        Me.val_contrainte_adm_traction.Name = "val_contrainte_adm_traction"
        Me.val_contrainte_adm_traction.Size = New System.Drawing.Size(60, 20)
        Me.val_contrainte_adm_traction.TabIndex = 16
        '
        'Unite_contrainte_adm_traction
        '
        Me.Unite_contrainte_adm_traction.AutoSize = True
        Me.Unite_contrainte_adm_traction.Location = New System.Drawing.Point(208, 205)
        Me.Unite_contrainte_adm_traction.Name = "Unite_contrainte_adm_traction"
        Me.Unite_contrainte_adm_traction.TabIndex = 17
        Me.Unite_contrainte_adm_traction.Text = "MPa"
        '
        'Label_contrainte_adm_cisaillement
        '
        Me.Label_contrainte_adm_cisaillement.AutoSize = True
        Me.Label_contrainte_adm_cisaillement.Location = New System.Drawing.Point(12, 231)
        Me.Label_contrainte_adm_cisaillement.Name = "Label_contrainte_adm_cisaillement"
        Me.Label_contrainte_adm_cisaillement.TabIndex = 18
        Me.Label_contrainte_adm_cisaillement.Text = "σ adm cisaill. = "
        '
        'val_contrainte_adm_cisaillement
        '
        Me.val_contrainte_adm_cisaillement.Location = New System.Drawing.Point(142, 228)
        Me.val_contrainte_adm_cisaillement.Name = "val_contrainte_adm_cisaillement"
        Me.val_contrainte_adm_cisaillement.Size = New System.Drawing.Size(60, 20)
        Me.val_contrainte_adm_cisaillement.TabIndex = 19
        '
        'Unite_contrainte_adm_cisaillement
        '
        Me.Unite_contrainte_adm_cisaillement.AutoSize = True
        Me.Unite_contrainte_adm_cisaillement.Location = New System.Drawing.Point(208, 231)
        Me.Unite_contrainte_adm_cisaillement.Name = "Unite_contrainte_adm_cisaillement"
        Me.Unite_contrainte_adm_cisaillement.TabIndex = 20
        Me.Unite_contrainte_adm_cisaillement.Text = "MPa"
        '
        'Label_N
        '
        Me.Label_N.AutoSize = True
        Me.Label_N.Location = New System.Drawing.Point(12, 257)
        Me.Label_N.Name = "Label_N"
        Me.Label_N.TabIndex = 21
        Me.Label_N.Text = "N (suivant X) = "
        '
        'val_N
        '
        Me.val_N.Location = New System.Drawing.Point(142, 254)
        Me.val_N.Name = "val_N"
        Me.val_N.Size = New System.Drawing.Size(60, 20)
        Me.val_N.TabIndex = 22
        Me.val_N.Text = "0"
        '
        'Unite_N
        '
        Me.Unite_N.AutoSize = True
        Me.Unite_N.Location = New System.Drawing.Point(208, 257)
        Me.Unite_N.Name = "Unite_N"
        Me.Unite_N.TabIndex = 23
        Me.Unite_N.Text = "N"
        '
        'Label_Vy
        '
        Me.Label_Vy.AutoSize = True
        Me.Label_Vy.Location = New System.Drawing.Point(12, 283)
        Me.Label_Vy.Name = "Label_Vy"
        Me.Label_Vy.TabIndex = 24
        Me.Label_Vy.Text = "Vy = "
        '
        'val_Vy
        '
        Me.val_Vy.Location = New System.Drawing.Point(142, 280)
        Me.val_Vy.Name = "val_Vy"
        Me.val_Vy.Size = New System.Drawing.Size(60, 20)
        Me.val_Vy.TabIndex = 25
        Me.val_Vy.Text = "0"
        '
        'Unite_Vy
        '
        Me.Unite_Vy.AutoSize = True
        Me.Unite_Vy.Location = New System.Drawing.Point(208, 283)
        Me.Unite_Vy.Name = "Unite_Vy"
        Me.Unite_Vy.TabIndex = 26
        Me.Unite_Vy.Text = "N"
        '
        'Label_Vz
        '
        Me.Label_Vz.AutoSize = True
        Me.Label_Vz.Location = New System.Drawing.Point(12, 309)
        Me.Label_Vz.Name = "Label_Vz"
        Me.Label_Vz.TabIndex = 27
        Me.Label_Vz.Text = "Vz = "
        '
        'val_Vz
        '
        Me.val_Vz.Location = New System.Drawing.Point(142, 306)
        Me.val_Vz.Name = "val_Vz"
        Me.val_Vz.Size = New System.Drawing.Size(60, 20)
        Me.val_Vz.TabIndex = 28
        Me.val_Vz.Text = "0"
        '
        'Unite_Vz
        '
        Me.Unite_Vz.AutoSize = True
        Me.Unite_Vz.Location = New System.Drawing.Point(208, 309)
        Me.Unite_Vz.Name = "Unite_Vz"
        Me.Unite_Vz.TabIndex = 29
        Me.Unite_Vz.Text = "N"
        '
        'Label_Mx
        '
        Me.Label_Mx.AutoSize = True
        Me.Label_Mx.Location = New System.Drawing.Point(12, 335)
        Me.Label_Mx.Name = "Label_Mx"
        Me.Label_Mx.TabIndex = 30
        Me.Label_Mx.Text = "Mx (torsion) = "
        '
        'val_Mx
        '
        Me.val_Mx.Location = New System.Drawing.Point(142, 332)
        Me.val_Mx.Name = "val_Mx"
        Me.val_Mx.Size = New System.Drawing.Size(60, 20)
        Me.val_Mx.TabIndex = 31
        Me.val_Mx.Text = "0"
        '
        'Unite_Mx
        '
        Me.Unite_Mx.AutoSize = True
        Me.Unite_Mx.Location = New System.Drawing.Point(208, 335)
        Me.Unite_Mx.Name = "Unite_Mx"
        Me.Unite_Mx.TabIndex = 32
        Me.Unite_Mx.Text = "N.m"
        '
        'Label_My
        '
        Me.Label_My.AutoSize = True
        Me.Label_My.Location = New System.Drawing.Point(12, 361)
        Me.Label_My.Name = "Label_My"
        Me.Label_My.TabIndex = 33
        Me.Label_My.Text = "My = "
        '
        'val_My
        '
        Me.val_My.Location = New System.Drawing.Point(142, 358)
        Me.val_My.Name = "val_My"
        Me.val_My.Size = New System.Drawing.Size(60, 20)
        Me.val_My.TabIndex = 34
        Me.val_My.Text = "0"
        '
        'Unite_My
        '
        Me.Unite_My.AutoSize = True
        Me.Unite_My.Location = New System.Drawing.Point(208, 361)
        Me.Unite_My.Name = "Unite_My"
        Me.Unite_My.TabIndex = 35
        Me.Unite_My.Text = "N.m"
        '
        'Label_Mz
        '
        Me.Label_Mz.AutoSize = True
        Me.Label_Mz.Location = New System.Drawing.Point(12, 387)
        Me.Label_Mz.Name = "Label_Mz"
        Me.Label_Mz.TabIndex = 36
        Me.Label_Mz.Text = "Mz = "
        '
        'val_Mz
        '
        Me.val_Mz.Location = New System.Drawing.Point(142, 384)
        Me.val_Mz.Name = "val_Mz"
        Me.val_Mz.Size = New System.Drawing.Size(60, 20)
        Me.val_Mz.TabIndex = 37
        Me.val_Mz.Text = "0"
        '
        'Unite_Mz
        '
        Me.Unite_Mz.AutoSize = True
        Me.Unite_Mz.Location = New System.Drawing.Point(208, 387)
        Me.Unite_Mz.Name = "Unite_Mz"
        Me.Unite_Mz.TabIndex = 38
        Me.Unite_Mz.Text = "N.m"
        '
        'calculer
        '
        Me.calculer.Location = New System.Drawing.Point(12, 414)
        Me.calculer.Name = "calculer"
        Me.calculer.Size = New System.Drawing.Size(90, 24)
        Me.calculer.TabIndex = 39
        Me.calculer.Text = "Calculer"
        Me.calculer.UseVisualStyleBackColor = True
        '
        'Bouton_fermer
        '
        Me.Bouton_fermer.Location = New System.Drawing.Point(170, 414)
        Me.Bouton_fermer.Name = "Bouton_fermer"
        Me.Bouton_fermer.Size = New System.Drawing.Size(90, 24)
        Me.Bouton_fermer.TabIndex = 40
        Me.Bouton_fermer.Text = "Fermer"
        Me.Bouton_fermer.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.boulon
        Me.PictureBox1.Location = New System.Drawing.Point(290, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(260, 200)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 41
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.boulon_traction
        Me.PictureBox2.Location = New System.Drawing.Point(560, 12)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(200, 95)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 42
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.boulon_combine
        Me.PictureBox3.Location = New System.Drawing.Point(560, 117)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(200, 95)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 43
        Me.PictureBox3.TabStop = False
        '
        'resultats
        '
        Me.resultats.AutoSize = True
        Me.resultats.Location = New System.Drawing.Point(290, 230)
        Me.resultats.Name = "resultats"
        Me.resultats.TabIndex = 44
        Me.resultats.Text = ""
        '
        'Assemblages_boulons
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(775, 450)
        Me.Controls.Add(Me.resultats)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Bouton_fermer)
        Me.Controls.Add(Me.calculer)
        Me.Controls.Add(Me.Unite_Mz)
        Me.Controls.Add(Me.val_Mz)
        Me.Controls.Add(Me.Label_Mz)
        Me.Controls.Add(Me.Unite_My)
        Me.Controls.Add(Me.val_My)
        Me.Controls.Add(Me.Label_My)
        Me.Controls.Add(Me.Unite_Mx)
        Me.Controls.Add(Me.val_Mx)
        Me.Controls.Add(Me.Label_Mx)
        Me.Controls.Add(Me.Unite_Vz)
        Me.Controls.Add(Me.val_Vz)
        Me.Controls.Add(Me.Label_Vz)
        Me.Controls.Add(Me.Unite_Vy)
        Me.Controls.Add(Me.val_Vy)
        Me.Controls.Add(Me.Label_Vy)
        Me.Controls.Add(Me.Unite_N)
        Me.Controls.Add(Me.val_N)
        Me.Controls.Add(Me.Label_N)
        Me.Controls.Add(Me.Unite_contrainte_adm_cisaillement)
        Me.Controls.Add(Me.val_contrainte_adm_cisaillement)
        Me.Controls.Add(Me.Label_contrainte_adm_cisaillement)
        Me.Controls.Add(Me.Unite_contrainte_adm_traction)
        Me.Controls.Add(Me.val_contrainte_adm_traction)
        Me.Controls.Add(Me.Label_contrainte_adm_traction)
        Me.Controls.Add(Me.Unite_h)
        Me.Controls.Add(Me.val_h)
        Me.Controls.Add(Me.Label_h)
        Me.Controls.Add(Me.Unite_b)
        Me.Controls.Add(Me.val_b)
        Me.Controls.Add(Me.Label_b)
        Me.Controls.Add(Me.Unite_a)
        Me.Controls.Add(Me.val_a)
        Me.Controls.Add(Me.Label_a)
        Me.Controls.Add(Me.diametre_boulons)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.nombre)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Assemblages_boulons"
        Me.Text = "Vérification de boulons"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nombre As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents diametre_boulons As System.Windows.Forms.ListBox
    Friend WithEvents Label_a As System.Windows.Forms.Label
    Friend WithEvents val_a As System.Windows.Forms.TextBox
    Friend WithEvents Unite_a As System.Windows.Forms.Label
    Friend WithEvents Label_b As System.Windows.Forms.Label
    Friend WithEvents val_b As System.Windows.Forms.TextBox
    Friend WithEvents Unite_b As System.Windows.Forms.Label
    Friend WithEvents Label_h As System.Windows.Forms.Label
    Friend WithEvents val_h As System.Windows.Forms.TextBox
    Friend WithEvents Unite_h As System.Windows.Forms.Label
    Friend WithEvents Label_contrainte_adm_traction As System.Windows.Forms.Label
    Friend WithEvents val_contrainte_adm_traction As System.Windows.Forms.TextBox
    Friend WithEvents Unite_contrainte_adm_traction As System.Windows.Forms.Label
    Friend WithEvents Label_contrainte_adm_cisaillement As System.Windows.Forms.Label
    Friend WithEvents val_contrainte_adm_cisaillement As System.Windows.Forms.TextBox
    Friend WithEvents Unite_contrainte_adm_cisaillement As System.Windows.Forms.Label
    Friend WithEvents Label_N As System.Windows.Forms.Label
    Friend WithEvents val_N As System.Windows.Forms.TextBox
    Friend WithEvents Unite_N As System.Windows.Forms.Label
    Friend WithEvents Label_Vy As System.Windows.Forms.Label
    Friend WithEvents val_Vy As System.Windows.Forms.TextBox
    Friend WithEvents Unite_Vy As System.Windows.Forms.Label
    Friend WithEvents Label_Vz As System.Windows.Forms.Label
    Friend WithEvents val_Vz As System.Windows.Forms.TextBox
    Friend WithEvents Unite_Vz As System.Windows.Forms.Label
    Friend WithEvents Label_Mx As System.Windows.Forms.Label
    Friend WithEvents val_Mx As System.Windows.Forms.TextBox
    Friend WithEvents Unite_Mx As System.Windows.Forms.Label
    Friend WithEvents Label_My As System.Windows.Forms.Label
    Friend WithEvents val_My As System.Windows.Forms.TextBox
    Friend WithEvents Unite_My As System.Windows.Forms.Label
    Friend WithEvents Label_Mz As System.Windows.Forms.Label
    Friend WithEvents val_Mz As System.Windows.Forms.TextBox
    Friend WithEvents Unite_Mz As System.Windows.Forms.Label
    Friend WithEvents calculer As System.Windows.Forms.Button
    Friend WithEvents Bouton_fermer As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents resultats As System.Windows.Forms.Label
End Class
