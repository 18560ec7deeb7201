<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Assemblages_soudure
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
        Me.disposition = New System.Windows.Forms.ListBox()
        Me.Label_a = New System.Windows.Forms.Label()
        Me.val_a = New System.Windows.Forms.TextBox()
        Me.Unite_a = New System.Windows.Forms.Label()
        Me.Label_b = New System.Windows.Forms.Label()
        Me.val_b = New System.Windows.Forms.TextBox()
        Me.Unite_b = New System.Windows.Forms.Label()
        Me.Label_apotheme = New System.Windows.Forms.Label()
        Me.val_apotheme = New System.Windows.Forms.TextBox()
        Me.Unite_apotheme = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.matériau = New System.Windows.Forms.ListBox()
        Me.Label_limite = New System.Windows.Forms.Label()
        Me.val_limite = New System.Windows.Forms.TextBox()
        Me.Unite_limite = New System.Windows.Forms.Label()
        Me.Label_contrainte_adm = New System.Windows.Forms.Label()
        Me.val_contrainte_adm = New System.Windows.Forms.TextBox()
        Me.Unite_contrainte_adm = New System.Windows.Forms.Label()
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
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Disposition des cordons :"
        '
        'disposition
        '
        Me.disposition.FormattingEnabled = True
        Me.disposition.Items.AddRange(New Object() {"2 cordons", "4 cordons", "Circulaire"})
        Me.disposition.Location = New System.Drawing.Point(150, 12)
        Me.disposition.Name = "disposition"
        Me.disposition.Size = New System.Drawing.Size(100, 43)
        Me.disposition.TabIndex = 1
        '
        'Label_a
        '
        Me.Label_a.AutoSize = True
        Me.Label_a.Location = New System.Drawing.Point(12, 67)
        Me.Label_a.Name = "Label_a"
        Me.Label_a.TabIndex = 2
        Me.Label_a.Text = "a (ou D circulaire) = "
        '
        'val_a
        '
        Me.val_a.Location = New System.Drawing.Point(142, 64)
        Me.val_a.Name = "val_a"
        Me.val_a.Size = New System.Drawing.Size(60, 20)
        Me.val_a.TabIndex = 3
        '
        'Unite_a
        '
        Me.Unite_a.AutoSize = True
        Me.Unite_a.Location = New System.Drawing.Point(208, 67)
        Me.Unite_a.Name = "Unite_a"
        Me.Unite_a.TabIndex = 4
        Me.Unite_a.Text = "mm"
        '
        'Label_b
        '
        Me.Label_b.AutoSize = True
        Me.Label_b.Location = New System.Drawing.Point(12, 93)
        Me.Label_b.Name = "Label_b"
        Me.Label_b.TabIndex = 5
        Me.Label_b.Text = "b = "
        '
        'val_b
        '
        Me.val_b.Location = New System.Drawing.Point(142, 90)
        Me.val_b.Name = "val_b"
        Me.val_b.Size = New System.Drawing.Size(60, 20)
        Me.val_b.TabIndex = 6
        '
        'Unite_b
        '
        Me.Unite_b.AutoSize = True
        Me.Unite_b.Location = New System.Drawing.Point(208, 93)
        Me.Unite_b.Name = "Unite_b"
        Me.Unite_b.TabIndex = 7
        Me.Unite_b.Text = "mm"
        '
        'Label_apotheme
        '
        Me.Label_apotheme.AutoSize = True
        Me.Label_apotheme.Location = New System.Drawing.Point(12, 119)
        Me.Label_apotheme.Name = "Label_apotheme"
        Me.Label_apotheme.TabIndex = 8
        Me.Label_apotheme.Text = "Apothème = "
        '
        'val_apotheme
        '
        Me.val_apotheme.Location = New System.Drawing.Point(142, 116)
        Me.val_apotheme.Name = "val_apotheme"
        Me.val_apotheme.Size = New System.Drawing.Size(60, 20)
        Me.val_apotheme.TabIndex = 9
        '
        'Unite_apotheme
        '
        Me.Unite_apotheme.AutoSize = True
        Me.Unite_apotheme.Location = New System.Drawing.Point(208, 119)
        Me.Unite_apotheme.Name = "Unite_apotheme"
        Me.Unite_apotheme.TabIndex = 10
        Me.Unite_apotheme.Text = "mm"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 145)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Matériau :"
        '
        'matériau
        '
        Me.matériau.FormattingEnabled = True
        Me.matériau.Location = New System.Drawing.Point(150, 142)
        Me.matériau.Name = "matériau"
        Me.matériau.Size = New System.Drawing.Size(100, 43)
        Me.matériau.TabIndex = 12
        '
        'Label_limite
        '
        Me.Label_limite.AutoSize = True
        Me.Label_limite.Location = New System.Drawing.Point(12, 197)
        Me.Label_limite.Name = "Label_limite"
        Me.Label_limite.TabIndex = 13
        Me.Label_limite.Text = "Limite élastique = "
        '
        'val_limite
        '
        Me.val_limite.Location = New System.Drawing.Point(142, 194)
        Me.val_limite.Name = "val_limite"
        Me.val_limite.Size = New System.Drawing.Size(60, 20)
        Me.val_limite.TabIndex = 14
        '
        'Unite_limite
        '
        Me.Unite_limite.AutoSize = True
        Me.Unite_limite.Location = New System.Drawing.Point(208, 197)
        Me.Unite_limite.Name = "Unite_limite"
        Me.Unite_limite.TabIndex = 15
        Me.Unite_limite.Text = "MPa"
        '
        'Label_contrainte_adm
        '
        Me.Label_contrainte_adm.AutoSize = True
        Me.Label_contrainte_adm.Location = New System.Drawing.Point(12, 223)
        Me.Label_contrainte_adm.Name = "Label_contrainte_adm"
        Me.Label_contrainte_adm.TabIndex = 16
        Me.Label_contrainte_adm.Text = "σ adm soudure = "
        '
        'val_contrainte_adm
        '
        Me.val_contrainte_adm.Location = New System.Drawing.Point(142, 220)
        Me.val_contrainte_adm.Name = "val_contrainte_adm"
        Me.val_contrainte_adm.Size = New System.Drawing.Size(60, 20)
        Me.val_contrainte_adm.TabIndex = 17
        '
        'Unite_contrainte_adm
        '
        Me.Unite_contrainte_adm.AutoSize = True
        Me.Unite_contrainte_adm.Location = New System.Drawing.Point(208, 223)
        Me.Unite_contrainte_adm.Name = "Unite_contrainte_adm"
        Me.Unite_contrainte_adm.TabIndex = 18
        Me.Unite_contrainte_adm.Text = "MPa"
        '
        'Label_N
        '
        Me.Label_N.AutoSize = True
        Me.Label_N.Location = New System.Drawing.Point(12, 249)
        Me.Label_N.Name = "Label_N"
        Me.Label_N.TabIndex = 19
        Me.Label_N.Text = "N (suivant X) = "
        '
        'val_N
        '
        Me.val_N.Location = New System.Drawing.Point(142, 246)
        Me.val_N.Name = "val_N"
        Me.val_N.Size = New System.Drawing.Size(60, 20)
        Me.val_N.TabIndex = 20
        Me.val_N.Text = "0"
        '
        'Unite_N
        '
        Me.Unite_N.AutoSize = True
        Me.Unite_N.Location = New System.Drawing.Point(208, 249)
        Me.Unite_N.Name = "Unite_N"
        Me.Unite_N.TabIndex = 21
        Me.Unite_N.Text = "N"
        '
        'Label_Vy
        '
        Me.Label_Vy.AutoSize = True
        Me.Label_Vy.Location = New System.Drawing.Point(12, 275)
        Me.Label_Vy.Name = "Label_Vy"
        Me.Label_Vy.TabIndex = 22
        Me.Label_Vy.Text = "Vy = "
        '
        'val_Vy
        '
        Me.val_Vy.Location = New System.Drawing.Point(142, 272)
        Me.val_Vy.Name = "val_Vy"
        Me.val_Vy.Size = New System.Drawing.Size(60, 20)
        Me.val_Vy.TabIndex = 23
        Me.val_Vy.Text = "0"
        '
        'Unite_Vy
        '
        Me.Unite_Vy.AutoSize = True
        Me.Unite_Vy.Location = New System.Drawing.Point(208, 275)
        Me.Unite_Vy.Name = "Unite_Vy"
        Me.Unite_Vy.TabIndex = 24
        Me.Unite_Vy.Text = "N"
        '
        'Label_Vz
        '
        Me.Label_Vz.AutoSize = True
        Me.Label_Vz.Location = New System.Drawing.Point(12, 301)
        Me.Label_Vz.Name = "Label_Vz"
        Me.Label_Vz.TabIndex = 25
        Me.Label_Vz.Text = "Vz = "
        '
        'val_Vz
        '
        Me.val_Vz.Location = New System.Drawing.Point(142, 298)
        Me.val_Vz.Name = "val_Vz"
        Me.val_Vz.Size = New System.Drawing.Size(60, 20)
        Me.val_Vz.TabIndex = 26
        Me.val_Vz.Text = "0"
        '
        'Unite_Vz
        '
        Me.Unite_Vz.AutoSize = True
        Me.Unite_Vz.Location = New System.Drawing.Point(208, 301)
        Me.Unite_Vz.Name = "Unite_Vz"
        Me.Unite_Vz.TabIndex = 27
        Me.Unite_Vz.Text = "N"
        '
        'Label_Mx
        '
        Me.Label_Mx.AutoSize = True
        Me.Label_Mx.Location = New System.Drawing.Point(12, 327)
        Me.Label_Mx.Name = "Label_Mx"
        Me.Label_Mx.TabIndex = 28
        Me.Label_Mx.Text = "Mx (torsion) = "
        '
        'val_Mx
        '
        Me.val_Mx.Location = New System.Drawing.Point(142, 324)
        Me.val_Mx.Name = "val_Mx"
        Me.val_Mx.Size = New System.Drawing.Size(60, 20)
        Me.val_Mx.TabIndex = 29
        Me.val_Mx.Text = "0"
        '
        'Unite_Mx
        '
        Me.Unite_Mx.AutoSize = True
        Me.Unite_Mx.Location = New System.Drawing.Point(208, 327)
        Me.Unite_Mx.Name = "Unite_Mx"
        Me.Unite_Mx.TabIndex = 30
        Me.Unite_Mx.Text = "N.m"
        '
        'Label_My
        '
        Me.Label_My.AutoSize = True
        Me.Label_My.Location = New System.Drawing.Point(12, 353)
        Me.Label_My.Name = "Label_My"
        Me.Label_My.TabIndex = 31
        Me.Label_My.Text = "My = "
        '
        'val_My
        '
        Me.val_My.Location = New System.Drawing.Point(142, 350)
        Me.val_My.Name = "val_My"
        Me.val_My.Size = New System.Drawing.Size(60, 20)
        Me.val_My.TabIndex = 32
        Me.val_My.Text = "0"
        '
        'Unite_My
        '
        Me.Unite_My.AutoSize = True
        Me.Unite_My.Location = New System.Drawing.Point(208, 353)
        Me.Unite_My.Name = "Unite_My"
        Me.Unite_My.TabIndex = 33
        Me.Unite_My.Text = "N.m"
        '
        'Label_Mz
        '
        Me.Label_Mz.AutoSize = True
        Me.Label_Mz.Location = New System.Drawing.Point(12, 379)
        Me.Label_Mz.Name = "Label_Mz"
        Me.Label_Mz.TabIndex = 34
        Me.Label_Mz.Text = "Mz = "
        '
        'val_Mz
        '
        Me.val_Mz.Location = New System.Drawing.Point(142, 376)
        Me.val_Mz.Name = "val_Mz"
        Me.val_Mz.Size = New System.Drawing.Size(60, 20)
        Me.val_Mz.TabIndex = 35
        Me.val_Mz.Text = "0"
        '
        'Unite_Mz
        '
        Me.Unite_Mz.AutoSize = True
        Me.Unite_Mz.Location = New System.Drawing.Point(208, 379)
        Me.Unite_Mz.Name = "Unite_Mz"
        Me.Unite_Mz.TabIndex = 36
        Me.Unite_Mz.Text = "N.m"
        '
        'calculer
        '
        Me.calculer.Location = New System.Drawing.Point(12, 406)
        Me.calculer.Name = "calculer"
        Me.calculer.Size = New System.Drawing.Size(90, 24)
        Me.calculer.TabIndex = 37
        Me.calculer.Text = "Calculer"
        Me.calculer.UseVisualStyleBackColor = True
        '
        'Bouton_fermer
        '
        Me.Bouton_fermer.Location = New System.Drawing.Point(170, 406)
        Me.Bouton_fermer.Name = "Bouton_fermer"
        Me.Bouton_fermer.Size = New System.Drawing.Size(90, 24)
        Me.Bouton_fermer.TabIndex = 38
        Me.Bouton_fermer.Text = "Fermer"
        Me.Bouton_fermer.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.soudure_2cordons
        Me.PictureBox1.Location = New System.Drawing.Point(290, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(260, 200)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 39
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.repere_cordon
        Me.PictureBox2.Location = New System.Drawing.Point(560, 12)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(150, 150)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 40
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.formule_soudure
        Me.PictureBox3.Location = New System.Drawing.Point(290, 220)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(420, 90)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 41
        Me.PictureBox3.TabStop = False
        '
        'resultats
        '
        Me.resultats.AutoSize = True
        Me.resultats.Location = New System.Drawing.Point(290, 320)
        Me.resultats.Name = "resultats"
        Me.resultats.TabIndex = 42
        Me.resultats.Text = ""
        '
        'Assemblages_soudure
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(725, 442)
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
        Me.Controls.Add(Me.Unite_contrainte_adm)
        Me.Controls.Add(Me.val_contrainte_adm)
        Me.Controls.Add(Me.Label_contrainte_adm)
        Me.Controls.Add(Me.Unite_limite)
        Me.Controls.Add(Me.val_limite)
        Me.Controls.Add(Me.Label_limite)
        Me.Controls.Add(Me.matériau)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Unite_apotheme)
        Me.Controls.Add(Me.val_apotheme)
        Me.Controls.Add(Me.Label_apotheme)
        Me.Controls.Add(Me.Unite_b)
        Me.Controls.Add(Me.val_b)
        Me.Controls.Add(Me.Label_b)
        Me.Controls.Add(Me.Unite_a)
        Me.Controls.Add(Me.val_a)
        Me.Controls.Add(Me.Label_a)
        Me.Controls.Add(Me.disposition)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Assemblages_soudure"
        Me.Text = "Vérification de soudures"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents disposition As System.Windows.Forms.ListBox
    Friend WithEvents Label_a As System.Windows.Forms.Label
    Friend WithEvents val_a As System.Windows.Forms.TextBox
    Friend WithEvents Unite_a As System.Windows.Forms.Label
    Friend WithEvents Label_b As System.Windows.Forms.Label
    Friend WithEvents val_b As System.Windows.Forms.TextBox
    Friend WithEvents Unite_b As System.Windows.Forms.Label
    Friend WithEvents Label_apotheme As System.Windows.Forms.Label
    Friend WithEvents val_apotheme As System.Windows.Forms.TextBox
    Friend WithEvents Unite_apotheme As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents matériau As System.Windows.Forms.ListBox
    Friend WithEvents Label_limite As System.Windows.Forms.Label
    Friend WithEvents val_limite As System.Windows.Forms.TextBox
    Friend WithEvents Unite_limite As System.Windows.Forms.Label
    Friend WithEvents Label_contrainte_adm As System.Windows.Forms.Label
    Friend WithEvents val_contrainte_adm As System.Windows.Forms.TextBox
    Friend WithEvents Unite_contrainte_adm As System.Windows.Forms.Label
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
