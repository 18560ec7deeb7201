<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pannes_bois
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
        Me.Label_b = New System.Windows.Forms.Label()
        Me.val_b = New System.Windows.Forms.TextBox()
        Me.Unite_b = New System.Windows.Forms.Label()
        Me.Label_h = New System.Windows.Forms.Label()
        Me.val_h = New System.Windows.Forms.TextBox()
        Me.Unite_h = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.classe = New System.Windows.Forms.ListBox()
        Me.Label_kmod = New System.Windows.Forms.Label()
        Me.kmod = New System.Windows.Forms.TextBox()
        Me.Label_kdef = New System.Windows.Forms.Label()
        Me.kdef = New System.Windows.Forms.TextBox()
        Me.Label_kcr = New System.Windows.Forms.Label()
        Me.kcr = New System.Windows.Forms.TextBox()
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
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.resultats = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'Label_b
        '
        Me.Label_b.AutoSize = True
        Me.Label_b.Location = New System.Drawing.Point(12, 129)
        Me.Label_b.Name = "Label_b"
        Me.Label_b.TabIndex = 11
        Me.Label_b.Text = "Section : b = "
        '
        'val_b
        '
        Me.val_b.Location = New System.Drawing.Point(142, 126)
        Me.val_b.Name = "val_b"
        Me.val_b.Size = New System.Drawing.Size(60, 20)
        Me.val_b.TabIndex = 12
        '
        'Unite_b
        '
        Me.Unite_b.AutoSize = True
        Me.Unite_b.Location = New System.Drawing.Point(208, 129)
        Me.Unite_b.Name = "Unite_b"
        Me.Unite_b.TabIndex = 13
        Me.Unite_b.Text = "mm"
        '
        'Label_h
        '
        Me.Label_h.AutoSize = True
        Me.Label_h.Location = New System.Drawing.Point(12, 155)
        Me.Label_h.Name = "Label_h"
        Me.Label_h.TabIndex = 14
        Me.Label_h.Text = "h = "
        '
        'val_h
        '
        Me.val_h.Location = New System.Drawing.Point(142, 152)
        Me.val_h.Name = "val_h"
        Me.val_h.Size = New System.Drawing.Size(60, 20)
        Me.val_h.TabIndex = 15
        '
        'Unite_h
        '
        Me.Unite_h.AutoSize = True
        Me.Unite_h.Location = New System.Drawing.Point(208, 155)
        Me.Unite_h.Name = "Unite_h"
        Me.Unite_h.TabIndex = 16
        Me.Unite_h.Text = "mm"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 181)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Classe de résistance :"
        '
        'classe
        '
        Me.classe.FormattingEnabled = True
        Me.classe.Items.AddRange(New Object() {"C18", "C24", "C30", "GL24h", "GL28h"})
        Me.classe.Location = New System.Drawing.Point(142, 178)
        Me.classe.Name = "classe"
        Me.classe.Size = New System.Drawing.Size(80, 43)
        Me.classe.TabIndex = 18
        '
        'Label_kmod
        '
        Me.Label_kmod.AutoSize = True
        Me.Label_kmod.Location = New System.Drawing.Point(12, 231)
        Me.Label_kmod.Name = "Label_kmod"
        Me.Label_kmod.TabIndex = 19
        Me.Label_kmod.Text = "kmod = "
        '
        'kmod
        '
        Me.kmod.Location = New System.Drawing.Point(142, 228)
        Me.kmod.Name = "kmod"
        Me.kmod.Size = New System.Drawing.Size(60, 20)
        Me.kmod.TabIndex = 20
        Me.kmod.Text = "0.9"
        '
        'Label_kdef
        '
        Me.Label_kdef.AutoSize = True
        Me.Label_kdef.Location = New System.Drawing.Point(12, 257)
        Me.Label_kdef.Name = "Label_kdef"
        Me.Label_kdef.TabIndex = 21
        Me.Label_kdef.Text = "kdef (fluage) = "
        '
        'kdef
        '
        Me.kdef.Location = New System.Drawing.Point(142, 254)
        Me.kdef.Name = "kdef"
        Me.kdef.Size = New System.Drawing.Size(60, 20)
        Me.kdef.TabIndex = 22
        Me.kdef.Text = "0.6"
        '
        'Label_kcr
        '
        Me.Label_kcr.AutoSize = True
        Me.Label_kcr.Location = New System.Drawing.Point(12, 283)
        Me.Label_kcr.Name = "Label_kcr"
        Me.Label_kcr.TabIndex = 23
        Me.Label_kcr.Text = "kcr (cisaillement) = "
        '
        'kcr
        '
        Me.kcr.Location = New System.Drawing.Point(142, 280)
        Me.kcr.Name = "kcr"
        Me.kcr.Size = New System.Drawing.Size(60, 20)
        Me.kcr.TabIndex = 24
        Me.kcr.Text = "0.67"
        '
        'Label_psi0_S
        '
        Me.Label_psi0_S.AutoSize = True
        Me.Label_psi0_S.Location = New System.Drawing.Point(12, 309)
        Me.Label_psi0_S.Name = "Label_psi0_S"
        Me.Label_psi0_S.TabIndex = 25
        Me.Label_psi0_S.Text = "ψ0 neige = "
        '
        'psi0_S
        '
        Me.psi0_S.Location = New System.Drawing.Point(142, 306)
        Me.psi0_S.Name = "psi0_S"
        Me.psi0_S.Size = New System.Drawing.Size(60, 20)
        Me.psi0_S.TabIndex = 26
        Me.psi0_S.Text = "0.5"
        '
        'Label_psi0_W
        '
        Me.Label_psi0_W.AutoSize = True
        Me.Label_psi0_W.Location = New System.Drawing.Point(12, 335)
        Me.Label_psi0_W.Name = "Label_psi0_W"
        Me.Label_psi0_W.TabIndex = 27
        Me.Label_psi0_W.Text = "ψ0 vent = "
        '
        'psi0_W
        '
        Me.psi0_W.Location = New System.Drawing.Point(142, 332)
        Me.psi0_W.Name = "psi0_W"
        Me.psi0_W.Size = New System.Drawing.Size(60, 20)
        Me.psi0_W.TabIndex = 28
        Me.psi0_W.Text = "0.6"
        '
        'Label_G
        '
        Me.Label_G.AutoSize = True
        Me.Label_G.Location = New System.Drawing.Point(12, 361)
        Me.Label_G.Name = "Label_G"
        Me.Label_G.TabIndex = 29
        Me.Label_G.Text = "G permanentes = "
        '
        'val_G
        '
        Me.val_G.Location = New System.Drawing.Point(142, 358)
        Me.val_G.Name = "val_G"
        Me.val_G.Size = New System.Drawing.Size(60, 20)
        Me.val_G.TabIndex = 30
        '
        'Unite_G
        '
        Me.Unite_G.AutoSize = True
        Me.Unite_G.Location = New System.Drawing.Point(208, 361)
        Me.Unite_G.Name = "Unite_G"
        Me.Unite_G.TabIndex = 31
        Me.Unite_G.Text = "kN/m²"
        '
        'Label_S
        '
        Me.Label_S.AutoSize = True
        Me.Label_S.Location = New System.Drawing.Point(12, 387)
        Me.Label_S.Name = "Label_S"
        Me.Label_S.TabIndex = 32
        Me.Label_S.Text = "S neige (proj. horiz.) = "
        '
        'val_S
        '
        Me.val_S.Location = New System.Drawing.Point(142, 384)
        Me.val_S.Name = "val_S"
        Me.val_S.Size = New System.Drawing.Size(60, 20)
        Me.val_S.TabIndex = 33
        '
        'Unite_S
        '
        Me.Unite_S.AutoSize = True
        Me.Unite_S.Location = New System.Drawing.Point(208, 387)
        Me.Unite_S.Name = "Unite_S"
        Me.Unite_S.TabIndex = 34
        Me.Unite_S.Text = "kN/m²"
        '
        'Label_W
        '
        Me.Label_W.AutoSize = True
        Me.Label_W.Location = New System.Drawing.Point(12, 413)
        Me.Label_W.Name = "Label_W"
        Me.Label_W.TabIndex = 35
        Me.Label_W.Text = "W vent (normal) = "
        '
        'val_W
        '
        Me.val_W.Location = New System.Drawing.Point(142, 410)
        Me.val_W.Name = "val_W"
        Me.val_W.Size = New System.Drawing.Size(60, 20)
        Me.val_W.TabIndex = 36
        Me.val_W.Text = "0"
        '
        'Unite_W
        '
        Me.Unite_W.AutoSize = True
        Me.Unite_W.Location = New System.Drawing.Point(208, 413)
        Me.Unite_W.Name = "Unite_W"
        Me.Unite_W.TabIndex = 37
        Me.Unite_W.Text = "kN/m²"
        '
        'calculer
        '
        Me.calculer.Location = New System.Drawing.Point(12, 440)
        Me.calculer.Name = "calculer"
        Me.calculer.Size = New System.Drawing.Size(90, 24)
        Me.calculer.TabIndex = 38
        Me.calculer.Text = "Calculer"
        Me.calculer.UseVisualStyleBackColor = True
        '
        'Bouton_fermer
        '
        Me.Bouton_fermer.Location = New System.Drawing.Point(142, 440)
        Me.Bouton_fermer.Name = "Bouton_fermer"
        Me.Bouton_fermer.Size = New System.Drawing.Size(90, 24)
        Me.Bouton_fermer.TabIndex = 39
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
        Me.PictureBox1.TabIndex = 40
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.pannes_pente
        Me.PictureBox2.Location = New System.Drawing.Point(460, 12)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(160, 100)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 41
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.pannes_aplomb
        Me.PictureBox3.Location = New System.Drawing.Point(630, 12)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(160, 100)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 42
        Me.PictureBox3.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = My.Resources.Resources.section_panne
        Me.PictureBox4.Location = New System.Drawing.Point(290, 122)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(160, 100)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox4.TabIndex = 43
        Me.PictureBox4.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = My.Resources.Resources.kmod
        Me.PictureBox5.Location = New System.Drawing.Point(460, 122)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(160, 100)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox5.TabIndex = 44
        Me.PictureBox5.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = My.Resources.Resources.coef_fluage_eurocode
        Me.PictureBox6.Location = New System.Drawing.Point(630, 122)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(160, 100)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox6.TabIndex = 45
        Me.PictureBox6.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = My.Resources.Resources.facteur_proba_simultane
        Me.PictureBox7.Location = New System.Drawing.Point(290, 232)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(160, 100)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox7.TabIndex = 46
        Me.PictureBox7.TabStop = False
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = My.Resources.Resources.coefficient_reduction
        Me.PictureBox8.Location = New System.Drawing.Point(460, 232)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(160, 100)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox8.TabIndex = 47
        Me.PictureBox8.TabStop = False
        '
        'PictureBox9
        '
        Me.PictureBox9.Image = My.Resources.Resources.methode_simplifiee_2
        Me.PictureBox9.Location = New System.Drawing.Point(630, 232)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(160, 100)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox9.TabIndex = 48
        Me.PictureBox9.TabStop = False
        '
        'resultats
        '
        Me.resultats.AutoSize = True
        Me.resultats.Location = New System.Drawing.Point(290, 350)
        Me.resultats.Name = "resultats"
        Me.resultats.TabIndex = 49
        Me.resultats.Text = ""
        '
        'Pannes_bois
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(805, 476)
        Me.Controls.Add(Me.resultats)
        Me.Controls.Add(Me.PictureBox9)
        Me.Controls.Add(Me.PictureBox8)
        Me.Controls.Add(Me.PictureBox7)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.PictureBox5)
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
        Me.Controls.Add(Me.kcr)
        Me.Controls.Add(Me.Label_kcr)
        Me.Controls.Add(Me.kdef)
        Me.Controls.Add(Me.Label_kdef)
        Me.Controls.Add(Me.kmod)
        Me.Controls.Add(Me.Label_kmod)
        Me.Controls.Add(Me.classe)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Unite_h)
        Me.Controls.Add(Me.val_h)
        Me.Controls.Add(Me.Label_h)
        Me.Controls.Add(Me.Unite_b)
        Me.Controls.Add(Me.val_b)
        Me.Controls.Add(Me.Label_b)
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
        Me.Name = "Pannes_bois"
        Me.Text = "Vérification de pannes bois (EC5)"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents Label_b As System.Windows.Forms.Label
    Friend WithEvents val_b As System.Windows.Forms.TextBox
    Friend WithEvents Unite_b As System.Windows.Forms.Label
    Friend WithEvents Label_h As System.Windows.Forms.Label
    Friend WithEvents val_h As System.Windows.Forms.TextBox
    Friend WithEvents Unite_h As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents classe As System.Windows.Forms.ListBox
    Friend WithEvents Label_kmod As System.Windows.Forms.Label
    Friend WithEvents kmod As System.Windows.Forms.TextBox
    Friend WithEvents Label_kdef As System.Windows.Forms.Label
    Friend WithEvents kdef As System.Windows.Forms.TextBox
    Friend WithEvents Label_kcr As System.Windows.Forms.Label
    Friend WithEvents kcr As System.Windows.Forms.TextBox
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
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents resultats As System.Windows.Forms.Label
End Class
