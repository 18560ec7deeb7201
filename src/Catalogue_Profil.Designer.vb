<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Catalogue_Profilé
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
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.TextBox16 = New System.Windows.Forms.TextBox
        Me.TextBox17 = New System.Windows.Forms.TextBox
        Me.Bouton_modifier = New System.Windows.Forms.Button
        Me.Bouton_supprimer = New System.Windows.Forms.Button
        Me.Bouton_nouveau = New System.Windows.Forms.Button
        Me.Bouton_fermer = New System.Windows.Forms.Button
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.moisee = New System.Windows.Forms.PictureBox
        Me.té = New System.Windows.Forms.PictureBox
        Me.aide_caractéristiques = New System.Windows.Forms.PictureBox
        Me.U = New System.Windows.Forms.PictureBox
        Me.rond = New System.Windows.Forms.PictureBox
        Me.REC_creux = New System.Windows.Forms.PictureBox
        Me.REC_plein = New System.Windows.Forms.PictureBox
        Me.H = New System.Windows.Forms.PictureBox
        Me.corniere = New System.Windows.Forms.PictureBox
        Me.Label7 = New System.Windows.Forms.Label
        CType(Me.moisee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.té, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.aide_caractéristiques, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.U, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rond, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REC_creux, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.REC_plein, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.H, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.corniere, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(66, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(36, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Profilé"
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(37, 49)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(159, 550)
        Me.ListBox1.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(215, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Nom"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(215, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(130, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Dimension h (D pour tube)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(215, 86)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(130, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Dimension b (D pour tube)"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(220, 231)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(25, 13)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "Aire"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(220, 417)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(85, 13)
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "Inertie de torsion"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(220, 448)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(110, 13)
        Me.Label12.TabIndex = 12
        Me.Label12.Text = "Inertie Iy (flexion forte)"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(220, 481)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(114, 13)
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "Inertie Iz (flexion faible)"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(220, 551)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(130, 13)
        Me.Label15.TabIndex = 15
        Me.Label15.Text = "Module de flexion fort Wfy"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(220, 586)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(140, 13)
        Me.Label16.TabIndex = 16
        Me.Label16.Text = "Module de flexion faible Wfz"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(368, 19)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(76, 20)
        Me.TextBox1.TabIndex = 1
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(368, 49)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(76, 20)
        Me.TextBox2.TabIndex = 2
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(368, 83)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(76, 20)
        Me.TextBox3.TabIndex = 3
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(368, 228)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(76, 20)
        Me.TextBox7.TabIndex = 7
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(368, 414)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(76, 20)
        Me.TextBox12.TabIndex = 12
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(368, 445)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(76, 20)
        Me.TextBox13.TabIndex = 13
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(368, 478)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(76, 20)
        Me.TextBox14.TabIndex = 14
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(368, 548)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(76, 20)
        Me.TextBox16.TabIndex = 16
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(368, 583)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(76, 20)
        Me.TextBox17.TabIndex = 17
        '
        'Bouton_modifier
        '
        Me.Bouton_modifier.Location = New System.Drawing.Point(616, 458)
        Me.Bouton_modifier.Name = "Bouton_modifier"
        Me.Bouton_modifier.Size = New System.Drawing.Size(106, 23)
        Me.Bouton_modifier.TabIndex = 18
        Me.Bouton_modifier.Text = "Modifier"
        Me.Bouton_modifier.UseVisualStyleBackColor = True
        '
        'Bouton_supprimer
        '
        Me.Bouton_supprimer.Location = New System.Drawing.Point(617, 501)
        Me.Bouton_supprimer.Name = "Bouton_supprimer"
        Me.Bouton_supprimer.Size = New System.Drawing.Size(106, 23)
        Me.Bouton_supprimer.TabIndex = 19
        Me.Bouton_supprimer.Text = "Supprimer"
        Me.Bouton_supprimer.UseVisualStyleBackColor = True
        '
        'Bouton_nouveau
        '
        Me.Bouton_nouveau.Location = New System.Drawing.Point(617, 541)
        Me.Bouton_nouveau.Name = "Bouton_nouveau"
        Me.Bouton_nouveau.Size = New System.Drawing.Size(106, 23)
        Me.Bouton_nouveau.TabIndex = 20
        Me.Bouton_nouveau.Text = "Nouveau profilé"
        Me.Bouton_nouveau.UseVisualStyleBackColor = True
        '
        'Bouton_fermer
        '
        Me.Bouton_fermer.Location = New System.Drawing.Point(617, 576)
        Me.Bouton_fermer.Name = "Bouton_fermer"
        Me.Bouton_fermer.Size = New System.Drawing.Size(106, 23)
        Me.Bouton_fermer.TabIndex = 21
        Me.Bouton_fermer.Text = "Fermer"
        Me.Bouton_fermer.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(450, 52)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(23, 13)
        Me.Label19.TabIndex = 40
        Me.Label19.Text = "mm"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(450, 86)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(23, 13)
        Me.Label20.TabIndex = 41
        Me.Label20.Text = "mm"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(450, 481)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(27, 13)
        Me.Label25.TabIndex = 46
        Me.Label25.Text = "cm4"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(450, 417)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(27, 13)
        Me.Label26.TabIndex = 47
        Me.Label26.Text = "cm4"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(446, 448)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(27, 13)
        Me.Label27.TabIndex = 48
        Me.Label27.Text = "cm4"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(450, 551)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(27, 13)
        Me.Label29.TabIndex = 50
        Me.Label29.Text = "cm3"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(449, 586)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(27, 13)
        Me.Label30.TabIndex = 51
        Me.Label30.Text = "cm3"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(449, 231)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(26, 13)
        Me.Label32.TabIndex = 53
        Me.Label32.Text = "mm²"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(215, 183)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(83, 13)
        Me.Label39.TabIndex = 70
        Me.Label39.Text = "Distance d (mm)"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(368, 180)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(76, 20)
        Me.TextBox6.TabIndex = 6
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(454, 183)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(23, 13)
        Me.Label40.TabIndex = 72
        Me.Label40.Text = "mm"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(450, 521)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(27, 13)
        Me.Label28.TabIndex = 49
        Me.Label28.Text = "cm3"
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(368, 518)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(76, 20)
        Me.TextBox15.TabIndex = 15
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(220, 521)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(91, 13)
        Me.Label14.TabIndex = 14
        Me.Label14.Text = "Module de torsion"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(449, 376)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(26, 13)
        Me.Label38.TabIndex = 61
        Me.Label38.Text = "mm²"
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(367, 373)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(76, 20)
        Me.TextBox11.TabIndex = 11
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(221, 367)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(109, 26)
        Me.Label36.TabIndex = 57
        Me.Label36.Text = "Facteur de résistance" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "au cisaillement Z"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(449, 334)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(26, 13)
        Me.Label37.TabIndex = 60
        Me.Label37.Text = "mm²"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(367, 331)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(76, 20)
        Me.TextBox10.TabIndex = 10
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(221, 325)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(109, 26)
        Me.Label35.TabIndex = 56
        Me.Label35.Text = "Facteur de résistance" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "au cisaillement Y"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(449, 291)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(26, 13)
        Me.Label34.TabIndex = 55
        Me.Label34.Text = "mm²"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(368, 288)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(76, 20)
        Me.TextBox9.TabIndex = 9
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(450, 262)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(26, 13)
        Me.Label33.TabIndex = 54
        Me.Label33.Text = "mm²"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(368, 259)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(76, 20)
        Me.TextBox8.TabIndex = 8
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(221, 291)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 13)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "Section réduite Z"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(220, 262)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 13)
        Me.Label9.TabIndex = 9
        Me.Label9.Text = "Section réduite Y"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(450, 151)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(23, 13)
        Me.Label22.TabIndex = 43
        Me.Label22.Text = "mm"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(368, 148)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(76, 20)
        Me.TextBox5.TabIndex = 5
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(450, 118)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(23, 13)
        Me.Label21.TabIndex = 42
        Me.Label21.Text = "mm"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(368, 115)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(76, 20)
        Me.TextBox4.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(215, 151)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(77, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Epaisseur ailes"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(215, 118)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Epaisseur âme"
        '
        'moisee
        '
        Me.moisee.Image = My.Resources.Resources.moisee
        Me.moisee.Location = New System.Drawing.Point(558, 40)
        Me.moisee.Name = "moisee"
        Me.moisee.Size = New System.Drawing.Size(231, 169)
        Me.moisee.TabIndex = 73
        Me.moisee.TabStop = False
        '
        'té
        '
        Me.té.Image = My.Resources.Resources.T
        Me.té.Location = New System.Drawing.Point(559, 40)
        Me.té.Name = "té"
        Me.té.Size = New System.Drawing.Size(204, 194)
        Me.té.TabIndex = 69
        Me.té.TabStop = False
        '
        'aide_caractéristiques
        '
        Me.aide_caractéristiques.Image = My.Resources.Resources.aide2
        Me.aide_caractéristiques.Location = New System.Drawing.Point(108, 19)
        Me.aide_caractéristiques.Name = "aide_caractéristiques"
        Me.aide_caractéristiques.Size = New System.Drawing.Size(18, 20)
        Me.aide_caractéristiques.TabIndex = 68
        Me.aide_caractéristiques.TabStop = False
        '
        'U
        '
        Me.U.Image = My.Resources.Resources.u
        Me.U.Location = New System.Drawing.Point(559, 40)
        Me.U.Name = "U"
        Me.U.Size = New System.Drawing.Size(164, 303)
        Me.U.TabIndex = 67
        Me.U.TabStop = False
        '
        'rond
        '
        Me.rond.Image = My.Resources.Resources.rond
        Me.rond.Location = New System.Drawing.Point(558, 40)
        Me.rond.Name = "rond"
        Me.rond.Size = New System.Drawing.Size(164, 165)
        Me.rond.TabIndex = 66
        Me.rond.TabStop = False
        '
        'REC_creux
        '
        Me.REC_creux.Image = My.Resources.Resources.rec
        Me.REC_creux.Location = New System.Drawing.Point(558, 40)
        Me.REC_creux.Name = "REC_creux"
        Me.REC_creux.Size = New System.Drawing.Size(194, 251)
        Me.REC_creux.TabIndex = 65
        Me.REC_creux.TabStop = False
        '
        'REC_plein
        '
        Me.REC_plein.Image = My.Resources.Resources.rec_plein
        Me.REC_plein.Location = New System.Drawing.Point(558, 40)
        Me.REC_plein.Name = "REC_plein"
        Me.REC_plein.Size = New System.Drawing.Size(190, 213)
        Me.REC_plein.TabIndex = 64
        Me.REC_plein.TabStop = False
        '
        'H
        '
        Me.H.Image = My.Resources.Resources.h
        Me.H.Location = New System.Drawing.Point(559, 40)
        Me.H.Name = "H"
        Me.H.Size = New System.Drawing.Size(261, 292)
        Me.H.TabIndex = 63
        Me.H.TabStop = False
        '
        'corniere
        '
        Me.corniere.Image = My.Resources.Resources.corniere
        Me.corniere.Location = New System.Drawing.Point(558, 40)
        Me.corniere.Name = "corniere"
        Me.corniere.Size = New System.Drawing.Size(221, 281)
        Me.corniere.TabIndex = 62
        Me.corniere.TabStop = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(511, 383)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(309, 39)
        Me.Label7.TabIndex = 74
        Me.Label7.Text = "Cliquez sur ""Nouveau profilé"" pour créer un nouveau profilé." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Cela ouvrira une fenêtre dans laquelle v" & _
            "ous définirez les valeurs." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ne remplissez pas les valeurs à gauche pour une créat" & _
            "ion."
        '
        'Catalogue_Profilé
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(848, 620)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.moisee)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.té)
        Me.Controls.Add(Me.aide_caractéristiques)
        Me.Controls.Add(Me.U)
        Me.Controls.Add(Me.rond)
        Me.Controls.Add(Me.REC_creux)
        Me.Controls.Add(Me.REC_plein)
        Me.Controls.Add(Me.H)
        Me.Controls.Add(Me.corniere)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.TextBox11)
        Me.Controls.Add(Me.TextBox10)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Bouton_fermer)
        Me.Controls.Add(Me.Bouton_nouveau)
        Me.Controls.Add(Me.Bouton_supprimer)
        Me.Controls.Add(Me.Bouton_modifier)
        Me.Controls.Add(Me.TextBox17)
        Me.Controls.Add(Me.TextBox16)
        Me.Controls.Add(Me.TextBox15)
        Me.Controls.Add(Me.TextBox14)
        Me.Controls.Add(Me.TextBox13)
        Me.Controls.Add(Me.TextBox12)
        Me.Controls.Add(Me.TextBox9)
        Me.Controls.Add(Me.TextBox8)
        Me.Controls.Add(Me.TextBox7)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Catalogue_Profilé"
        Me.Text = "Catalogue_Profilé"
        CType(Me.moisee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.té, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.aide_caractéristiques, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.U, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rond, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REC_creux, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.REC_plein, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.H, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.corniere, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents Bouton_modifier As System.Windows.Forms.Button
    Friend WithEvents Bouton_supprimer As System.Windows.Forms.Button
    Friend WithEvents Bouton_nouveau As System.Windows.Forms.Button
    Friend WithEvents Bouton_fermer As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents corniere As System.Windows.Forms.PictureBox
    Friend WithEvents H As System.Windows.Forms.PictureBox
    Friend WithEvents REC_plein As System.Windows.Forms.PictureBox
    Friend WithEvents REC_creux As System.Windows.Forms.PictureBox
    Friend WithEvents rond As System.Windows.Forms.PictureBox
    Friend WithEvents U As System.Windows.Forms.PictureBox
    Friend WithEvents aide_caractéristiques As System.Windows.Forms.PictureBox
    Friend WithEvents té As System.Windows.Forms.PictureBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents moisee As System.Windows.Forms.PictureBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
