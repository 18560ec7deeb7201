<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pannes_acier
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
        Me.Label_portee = New System.Windows.Forms.Label()
        Me.portee = New System.Windows.Forms.TextBox()
        Me.Unite_portee = New System.Windows.Forms.Label()
        Me.Label_entraxe = New System.Windows.Forms.Label()
        Me.entraxe = New System.Windows.Forms.TextBox()
        Me.Unite_entraxe = New System.Windows.Forms.Label()
        Me.Label_pente = New System.Windows.Forms.Label()
        Me.pente = New System.Windows.Forms.TextBox()
        Me.Unite_pente = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pose = New System.Windows.Forms.ListBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.profilé = New System.Windows.Forms.ListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.matériau = New System.Windows.Forms.ListBox()
        Me.Label_psi0_S = New System.Windows.Forms.Label()
        Me.psi0_S = New System.Windows.Forms.TextBox()
        Me.Label_psi0_W = New System.Windows.Forms.Label()
        Me.psi0_W = New System.Windows.Forms.TextBox()
        Me.Label_G = New System.Windows.Forms.Label()
        Me.val_G = New System.Windows.Forms.TextBox()
        Me.Unite_G = New System.Windows.Forms.Label()
        Me.Label_S = New System.Windows.Forms.Label()
        Me.val_S = New System.Windows.Forms.TextBox()
        Me.Unite_S = New System.Windows.Forms.Label()
        Me.Label_W = New System.Windows.Forms.Label()
        Me.val_W = New System.Windows.Forms.TextBox()
        Me.Unite_W = New System.Windows.Forms.Label()
        Me.calculer = New System.Windows.Forms.Button()
        Me.Bouton_fermer = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.resultats = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label_portee
        '
        Me.Label_portee.AutoSize = True
        Me.Label_portee.Location = New System.Drawing.Point(12, 15)
        Me.Label_portee.Name = "Label_portee"
        Me.Label_portee.TabIndex = 0
        Me.Label_portee.Text = "Portée L = "
        '
        'portee
        '
        Me.portee.Location = New System.Drawing.Point(142, 12)
        Me.portee.Name = "portee"
        Me.portee.Size = New System.Drawing.Size(60, 20)
        Me.portee.TabIndex = 1
        '
        'Unite_portee
        '
        Me.Unite_portee.AutoSize = True
        Me.Unite_portee.Location = New System.Drawing.Point(208, 15)
        Me.Unite_portee.Name = "Unite_portee"
        Me.Unite_portee.TabIndex = 2
        Me.Unite_portee.Text = "m"
        '
        'Label_entraxe
        '
        Me.Label_entraxe.AutoSize = True
        Me.Label_entraxe.Location = New System.Drawing.Point(12, 41)
        Me.Label_entraxe.Name = "Label_entraxe"
        Me.Label_entraxe.TabIndex = 3
        Me.Label_entraxe.Text = "Entraxe des pannes = "
        '
        'entraxe
        '
        Me.entraxe.Location = New System.Drawing.Point(142, 38)
        Me.entraxe.Name = "entraxe"
        Me.entraxe.Size = New System.Drawing.Size(60, 20)
        Me.entraxe.TabIndex = 4
        '
        'Unite_entraxe
        '
        Me.Unite_entraxe.AutoSize = True
        Me.Unite_entraxe.Location = New System.Drawing.Point(208, 41)
        Me.Unite_entraxe.Name = "Unite_entraxe"
        Me.Unite_entraxe.TabIndex = 5
        Me.Unite_entraxe.Text = "m"
        '
        'Label_pente
        '
        Me.Label_pente.AutoSize = True
        Me.Label_pente.Location = New System.Drawing.Point(12, 67)
        Me.Label_pente.Name = "Label_pente"
        Me.Label_pente.TabIndex = 6
        Me.Label_pente.Text = "Pente de la toiture = "
        '
        'pente
        '
        Me.pente.Location = New System.Drawing.Point(142, 64)
        Me.pente.Name = "pente"
        Me.pente.Size = New System.Drawing.Size(60, 20)
        Me.pente.TabIndex = 7
        '
        'Unite_pente
        '
        Me.Unite_pente.AutoSize = True
        Me.Unite_pente.Location = New System.Drawing.Point(208, 67)
        Me.Unite_pente.Name = "Unite_pente"
        Me.Unite_pente.TabIndex = 8
        Me.Unite_pente.Text = "°"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 93)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Pose :"
        '
        'pose
        '
        Me.pose.FormattingEnabled = True
        Me.pose.Items.AddRange(New Object() {"Aplomb", "Déversée"})
        Me.pose.Location = New System.Drawing.Point(142, 90)
        Me.pose.Name = "pose"
        Me.pose.Size = New System.Drawing.Size(80, 30)
        Me.pose.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 129)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Profilé :"
        '
        'profilé
        '
        Me.profilé.FormattingEnabled = True
        Me.profilé.Location = New System.Drawing.Point(142, 126)
        Me.profilé.Name = "profilé"
        Me.profilé.Size = New System.Drawing.Size(120, 69)
        Me.profilé.TabIndex = 12
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 204)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Matériau :"
        '
        'matériau
        '
        Me.matériau.FormattingEnabled = True
        Me.matériau.Location = New System.Drawing.Point(142, 201)
        Me.matériau.Name = "matériau"
        Me.matériau.Size = New System.Drawing.Size(120, 43)
        Me.matériau.TabIndex = 14
        '
        'Label_psi0_S
        '
        Me.Label_psi0_S.AutoSize = True
        Me.Label_psi0_S.Location = New System.Drawing.Point(12, 255)
        Me.Label_psi0_S.Name = "Label_psi0_S"
        Me.Label_psi0_S.TabIndex = 15
        Me.Label_psi0_S.Text = "ψ0 neige = "
        '
        'psi0_S
        '
        Me.psi0_S.Location = New System.Drawing.Point(142, 252)
        Me.psi0_S.Name = "psi0_S"
        Me.psi0_S.Size = New System.Drawing.Size(60, 20)
        Me.psi0_S.TabIndex = 16
        Me.psi0_S.Text = "0.5"
        '
        'Label_psi0_W
        '
        Me.Label_psi0_W.AutoSize = True
        Me.Label_psi0_W.Location = New System.Drawing.Point(12, 281)
        Me.Label_psi0_W.Name = "Label_psi0_W"
        Me.Label_psi0_W.TabIndex = 17
        Me.Label_psi0_W.Text = "ψ0 vent = "
        '
        'psi0_W
        '
        Me.psi0_W.Location = New System.Drawing.Point(142, 278)
        Me.psi0_W.Name = "psi0_W"
        Me.psi0_W.Size = New System.Drawing.Size(60, 20)
        Me.psi0_W.TabIndex = 18
        Me.psi0_W.Text = "0.6"
        '
        'Label_G
        '
        Me.Label_G.AutoSize = True
        Me.Label_G.Location = New System.Drawing.Point(12, 307)
        Me.Label_G.Name = "Label_G"
        Me.Label_G.TabIndex = 19
        Me.Label_G.Text = "G permanentes = "
        '
        'val_G
        '
        Me.val_G.Location = New System.Drawing.Point(142, 304)
        Me.val_G.Name = "val_G"
        Me.val_G.Size = New System.Drawing.Size(60, 20)
        Me.val_G.TabIndex = 20
        '
        'Unite_G
        '
        Me.Unite_G.AutoSize = True
        Me.Unite_G.Location = New System.Drawing.Point(208, 307)
        Me.Unite_G.Name = "Unite_G"
        Me.Unite_G.TabIndex = 21
        Me.Unite_G.Text = "kN/m²"
        '
        'Label_S
        '
        Me.Label_S.AutoSize = True
        Me.Label_S.Location = New System.Drawing.Point(12, 333)
        Me.Label_S.Name = "Label_S"
        Me.Label_S.TabIndex = 22
        Me.Label_S.Text = "S neige (proj. horiz.) = "
        '
        'val_S
        '
        Me.val_S.Location = New System.Drawing.Point(142, 330)
        Me.val_S.Name = "val_S"
        Me.val_S.Size = New System.Drawing.Size(60, 20)
        Me.val_S.TabIndex = 23
        '
        'Unite_S
        '
        Me.Unite_S.AutoSize = True
        Me.Unite_S.Location = New System.Drawing.Point(208, 333)
        Me.Unite_S.Name = "Unite_S"
        Me.Unite_S.TabIndex = 24
        Me.Unite_S.Text = "kN/m²"
        '
        'Label_W
        '
        Me.Label_W.AutoSize = True
        Me.Label_W.Location = New System.Drawing.Point(12, 359)
        Me.Label_W.Name = "Label_W"
        Me.Label_W.TabIndex = 25
        Me.Label_W.Text = "W vent (normal) = "
        '
        'val_W
        '
        Me.val_W.Location = New System.Drawing.Point(142, 356)
        Me.val_W.Name = "val_W"
        Me.val_W.Size = New System.Drawing.Size(60, 20)
        Me.val_W.TabIndex = 26
        Me.val_W.Text = "0"
        '
        'Unite_W
        '
        Me.Unite_W.AutoSize = True
        Me.Unite_W.Location = New System.Drawing.Point(208, 359)
        Me.Unite_W.Name = "Unite_W"
        Me.Unite_W.TabIndex = 27
        Me.Unite_W.Text = "kN/m²"
        '
        'calculer
        '
        Me.calculer.Location = New System.Drawing.Point(12, 386)
        Me.calculer.Name = "calculer"
        Me.calculer.Size = New System.Drawing.Size(90, 24)
        Me.calculer.TabIndex = 28
        Me.calculer.Text = "Calculer"
        Me.calculer.UseVisualStyleBackColor = True
        '
        'Bouton_fermer
        '
        Me.Bouton_fermer.Location = New System.Drawing.Point(142, 386)
        Me.Bouton_fermer.Name = "Bouton_fermer"
        Me.Bouton_fermer.Size = New System.Drawing.Size(90, 24)
        Me.Bouton_fermer.TabIndex = 29
        Me.Bouton_fermer.Text = "Fermer"
        Me.Bouton_fermer.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.poutre_2appuis
        Me.PictureBox1.Location = New System.Drawing.Point(290, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(160, 100)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 30
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.pannes_pente
        Me.PictureBox2.Location = New System.Drawing.Point(460, 12)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(160, 100)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 31
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.pannes_aplomb
        Me.PictureBox3.Location = New System.Drawing.Point(290, 122)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(160, 100)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 32
        Me.PictureBox3.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = My.Resources.Resources.section_panne
        Me.PictureBox4.Location = New System.Drawing.Point(460, 122)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(160, 100)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox4.TabIndex = 33
        Me.PictureBox4.TabStop = False
        '
        'resultats
        '
        Me.resultats.AutoSize = True
        Me.resultats.Location = New System.Drawing.Point(290, 240)
        Me.resultats.Name = "resultats"
        Me.resultats.TabIndex = 34
        Me.resultats.Text = ""
        '
        'Pannes_acier
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(720, 422)
        Me.Controls.Add(Me.resultats)
        Me.Controls.Add(Me.PictureBox4)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Bouton_fermer)
        Me.Controls.Add(Me.calculer)
        Me.Controls.Add(Me.Unite_W)
        Me.Controls.Add(Me.val_W)
        Me.Controls.Add(Me.Label_W)
        Me.Controls.Add(Me.Unite_S)
        Me.Controls.Add(Me.val_S)
        Me.Controls.Add(Me.Label_S)
        Me.Controls.Add(Me.Unite_G)
        Me.Controls.Add(Me.val_G)
        Me.Controls.Add(Me.Label_G)
        Me.Controls.Add(Me.psi0_W)
        Me.Controls.Add(Me.Label_psi0_W)
        Me.Controls.Add(Me.psi0_S)
        Me.Controls.Add(Me.Label_psi0_S)
        Me.Controls.Add(Me.matériau)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.profilé)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.pose)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Unite_pente)
        Me.Controls.Add(Me.pente)
        Me.Controls.Add(Me.Label_pente)
        Me.Controls.Add(Me.Unite_entraxe)
        Me.Controls.Add(Me.entraxe)
        Me.Controls.Add(Me.Label_entraxe)
        Me.Controls.Add(Me.Unite_portee)
        Me.Controls.Add(Me.portee)
        Me.Controls.Add(Me.Label_portee)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Pannes_acier"
        Me.Text = "Vérification de pannes acier (EC3)"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label_portee As System.Windows.Forms.Label
    Friend WithEvents portee As System.Windows.Forms.TextBox
    Friend WithEvents Unite_portee As System.Windows.Forms.Label
    Friend WithEvents Label_entraxe As System.Windows.Forms.Label
    Friend WithEvents entraxe As System.Windows.Forms.TextBox
    Friend WithEvents Unite_entraxe As System.Windows.Forms.Label
    Friend WithEvents Label_pente As System.Windows.Forms.Label
    Friend WithEvents pente As System.Windows.Forms.TextBox
    Friend WithEvents Unite_pente As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pose As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents profilé As System.Windows.Forms.ListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents matériau As System.Windows.Forms.ListBox
    Friend WithEvents Label_psi0_S As System.Windows.Forms.Label
    Friend WithEvents psi0_S As System.Windows.Forms.TextBox
    Friend WithEvents Label_psi0_W As System.Windows.Forms.Label
    Friend WithEvents psi0_W As System.Windows.Forms.TextBox
    Friend WithEvents Label_G As System.Windows.Forms.Label
    Friend WithEvents val_G As System.Windows.Forms.TextBox
    Friend WithEvents Unite_G As System.Windows.Forms.Label
    Friend WithEvents Label_S As System.Windows.Forms.Label
    Friend WithEvents val_S As System.Windows.Forms.TextBox
    Friend WithEvents Unite_S As System.Windows.Forms.Label
    Friend WithEvents Label_W As System.Windows.Forms.Label
    Friend WithEvents val_W As System.Windows.Forms.TextBox
    Friend WithEvents Unite_W As System.Windows.Forms.Label
    Friend WithEvents calculer As System.Windows.Forms.Button
    Friend WithEvents Bouton_fermer As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents resultats As System.Windows.Forms.Label
End Class
