<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Catalogue_Chevilles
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
        Me.Label14 = New System.Windows.Forms.Label
        Me.nom = New System.Windows.Forms.TextBox
        Me.Modifier = New System.Windows.Forms.Button
        Me.Supprimer = New System.Windows.Forms.Button
        Me.nouvelle = New System.Windows.Forms.Button
        Me.fermer = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.nrks = New System.Windows.Forms.TextBox
        Me.gamma_ms_t = New System.Windows.Forms.TextBox
        Me.nrkp = New System.Windows.Forms.TextBox
        Me.psi = New System.Windows.Forms.TextBox
        Me.gamma_mp_t = New System.Windows.Forms.TextBox
        Me.hef = New System.Windows.Forms.TextBox
        Me.scrn = New System.Windows.Forms.TextBox
        Me.ccrn = New System.Windows.Forms.TextBox
        Me.scrsp = New System.Windows.Forms.TextBox
        Me.ccrsp = New System.Windows.Forms.TextBox
        Me.gamma_mc_t = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.traction_els = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.vrks = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.gamma_ms_c = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.k = New System.Windows.Forms.TextBox
        Me.gamma_mcp_c = New System.Windows.Forms.TextBox
        Me.gamma_mc_c = New System.Windows.Forms.TextBox
        Me.lf = New System.Windows.Forms.TextBox
        Me.dnom = New System.Windows.Forms.TextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.cisaillement_els = New System.Windows.Forms.TextBox
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Chevilles"
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(67, 12)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(193, 82)
        Me.ListBox1.TabIndex = 1
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(305, 50)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(29, 13)
        Me.Label14.TabIndex = 66
        Me.Label14.Text = "Nom"
        '
        'nom
        '
        Me.nom.Location = New System.Drawing.Point(340, 47)
        Me.nom.Name = "nom"
        Me.nom.Size = New System.Drawing.Size(165, 20)
        Me.nom.TabIndex = 2
        '
        'Modifier
        '
        Me.Modifier.Location = New System.Drawing.Point(584, 511)
        Me.Modifier.Name = "Modifier"
        Me.Modifier.Size = New System.Drawing.Size(107, 23)
        Me.Modifier.TabIndex = 23
        Me.Modifier.Text = "Modifier"
        Me.Modifier.UseVisualStyleBackColor = True
        '
        'Supprimer
        '
        Me.Supprimer.Location = New System.Drawing.Point(584, 546)
        Me.Supprimer.Name = "Supprimer"
        Me.Supprimer.Size = New System.Drawing.Size(107, 23)
        Me.Supprimer.TabIndex = 24
        Me.Supprimer.Text = "Supprimer"
        Me.Supprimer.UseVisualStyleBackColor = True
        '
        'nouvelle
        '
        Me.nouvelle.Location = New System.Drawing.Point(584, 583)
        Me.nouvelle.Name = "nouvelle"
        Me.nouvelle.Size = New System.Drawing.Size(107, 23)
        Me.nouvelle.TabIndex = 25
        Me.nouvelle.Text = "Nouvelle cheville"
        Me.nouvelle.UseVisualStyleBackColor = True
        '
        'fermer
        '
        Me.fermer.Location = New System.Drawing.Point(584, 616)
        Me.fermer.Name = "fermer"
        Me.fermer.Size = New System.Drawing.Size(107, 23)
        Me.fermer.TabIndex = 26
        Me.fermer.Text = "Fermer"
        Me.fermer.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 119)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(138, 13)
        Me.Label2.TabIndex = 78
        Me.Label2.Text = "Traction - rupture acier"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 147)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 79
        Me.Label3.Text = "Nrk,s = "
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 173)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 13)
        Me.Label4.TabIndex = 80
        Me.Label4.Text = "γms = "
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 208)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(229, 13)
        Me.Label5.TabIndex = 81
        Me.Label5.Text = "Traction - rupture extraction glissement"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 235)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(45, 13)
        Me.Label6.TabIndex = 82
        Me.Label6.Text = "Nrk,p = "
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 286)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(39, 13)
        Me.Label7.TabIndex = 83
        Me.Label7.Text = "γmp = "
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 260)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(78, 13)
        Me.Label8.TabIndex = 84
        Me.Label8.Text = "ψc (C30/37) = "
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(12, 321)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(239, 13)
        Me.Label9.TabIndex = 85
        Me.Label9.Text = "Traction - rupture cone béton et fendage"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 352)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(34, 13)
        Me.Label10.TabIndex = 86
        Me.Label10.Text = "hef = "
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(12, 380)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(44, 13)
        Me.Label11.TabIndex = 87
        Me.Label11.Text = "Scr,n = "
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(12, 407)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(44, 13)
        Me.Label12.TabIndex = 88
        Me.Label12.Text = "Ccr,n = "
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(12, 433)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(49, 13)
        Me.Label13.TabIndex = 89
        Me.Label13.Text = "Scr,sp = "
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(12, 459)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(49, 13)
        Me.Label15.TabIndex = 90
        Me.Label15.Text = "Ccr,sp = "
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(12, 485)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(39, 13)
        Me.Label16.TabIndex = 91
        Me.Label16.Text = "γmc = "
        '
        'nrks
        '
        Me.nrks.Location = New System.Drawing.Point(98, 144)
        Me.nrks.Name = "nrks"
        Me.nrks.Size = New System.Drawing.Size(65, 20)
        Me.nrks.TabIndex = 3
        '
        'gamma_ms_t
        '
        Me.gamma_ms_t.Location = New System.Drawing.Point(98, 170)
        Me.gamma_ms_t.Name = "gamma_ms_t"
        Me.gamma_ms_t.Size = New System.Drawing.Size(65, 20)
        Me.gamma_ms_t.TabIndex = 4
        '
        'nrkp
        '
        Me.nrkp.Location = New System.Drawing.Point(98, 232)
        Me.nrkp.Name = "nrkp"
        Me.nrkp.Size = New System.Drawing.Size(65, 20)
        Me.nrkp.TabIndex = 5
        '
        'psi
        '
        Me.psi.Location = New System.Drawing.Point(98, 257)
        Me.psi.Name = "psi"
        Me.psi.Size = New System.Drawing.Size(65, 20)
        Me.psi.TabIndex = 6
        '
        'gamma_mp_t
        '
        Me.gamma_mp_t.Location = New System.Drawing.Point(98, 283)
        Me.gamma_mp_t.Name = "gamma_mp_t"
        Me.gamma_mp_t.Size = New System.Drawing.Size(65, 20)
        Me.gamma_mp_t.TabIndex = 7
        '
        'hef
        '
        Me.hef.Location = New System.Drawing.Point(98, 349)
        Me.hef.Name = "hef"
        Me.hef.Size = New System.Drawing.Size(65, 20)
        Me.hef.TabIndex = 8
        '
        'scrn
        '
        Me.scrn.Location = New System.Drawing.Point(98, 377)
        Me.scrn.Name = "scrn"
        Me.scrn.Size = New System.Drawing.Size(65, 20)
        Me.scrn.TabIndex = 9
        '
        'ccrn
        '
        Me.ccrn.Location = New System.Drawing.Point(98, 404)
        Me.ccrn.Name = "ccrn"
        Me.ccrn.Size = New System.Drawing.Size(65, 20)
        Me.ccrn.TabIndex = 10
        '
        'scrsp
        '
        Me.scrsp.Location = New System.Drawing.Point(98, 430)
        Me.scrsp.Name = "scrsp"
        Me.scrsp.Size = New System.Drawing.Size(65, 20)
        Me.scrsp.TabIndex = 11
        '
        'ccrsp
        '
        Me.ccrsp.Location = New System.Drawing.Point(98, 456)
        Me.ccrsp.Name = "ccrsp"
        Me.ccrsp.Size = New System.Drawing.Size(65, 20)
        Me.ccrsp.TabIndex = 12
        '
        'gamma_mc_t
        '
        Me.gamma_mc_t.Location = New System.Drawing.Point(98, 482)
        Me.gamma_mc_t.Name = "gamma_mc_t"
        Me.gamma_mc_t.Size = New System.Drawing.Size(65, 20)
        Me.gamma_mc_t.TabIndex = 13
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(12, 521)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(252, 13)
        Me.Label17.TabIndex = 103
        Me.Label17.Text = "Traction - déplacements sous charge (ELS)"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(12, 549)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(26, 13)
        Me.Label18.TabIndex = 104
        Me.Label18.Text = "T = "
        '
        'traction_els
        '
        Me.traction_els.Location = New System.Drawing.Point(98, 546)
        Me.traction_els.Name = "traction_els"
        Me.traction_els.Size = New System.Drawing.Size(65, 20)
        Me.traction_els.TabIndex = 14
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(305, 119)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(158, 13)
        Me.Label19.TabIndex = 106
        Me.Label19.Text = "Cisaillement - rupture acier"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(305, 147)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(43, 13)
        Me.Label20.TabIndex = 107
        Me.Label20.Text = "Vrk,s = "
        '
        'vrks
        '
        Me.vrks.Location = New System.Drawing.Point(355, 144)
        Me.vrks.Name = "vrks"
        Me.vrks.Size = New System.Drawing.Size(65, 20)
        Me.vrks.TabIndex = 15
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(305, 173)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(38, 13)
        Me.Label21.TabIndex = 109
        Me.Label21.Text = "γms = "
        '
        'gamma_ms_c
        '
        Me.gamma_ms_c.Location = New System.Drawing.Point(355, 170)
        Me.gamma_ms_c.Name = "gamma_ms_c"
        Me.gamma_ms_c.Size = New System.Drawing.Size(65, 20)
        Me.gamma_ms_c.TabIndex = 16
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(308, 321)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(186, 13)
        Me.Label22.TabIndex = 111
        Me.Label22.Text = "Cisaillement - rupture bord dalle"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(309, 352)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(24, 13)
        Me.Label23.TabIndex = 112
        Me.Label23.Text = "lf = "
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(305, 380)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(42, 13)
        Me.Label24.TabIndex = 113
        Me.Label24.Text = "dnom ="
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(308, 407)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(39, 13)
        Me.Label25.TabIndex = 114
        Me.Label25.Text = "γmc = "
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(305, 208)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(191, 13)
        Me.Label26.TabIndex = 115
        Me.Label26.Text = "Cisaillement - rupture effet levier" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(309, 235)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(25, 13)
        Me.Label27.TabIndex = 116
        Me.Label27.Text = "k = "
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(308, 260)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(45, 13)
        Me.Label28.TabIndex = 117
        Me.Label28.Text = "γmcp = "
        '
        'k
        '
        Me.k.Location = New System.Drawing.Point(355, 232)
        Me.k.Name = "k"
        Me.k.Size = New System.Drawing.Size(65, 20)
        Me.k.TabIndex = 17
        '
        'gamma_mcp_c
        '
        Me.gamma_mcp_c.Location = New System.Drawing.Point(355, 257)
        Me.gamma_mcp_c.Name = "gamma_mcp_c"
        Me.gamma_mcp_c.Size = New System.Drawing.Size(65, 20)
        Me.gamma_mcp_c.TabIndex = 18
        '
        'gamma_mc_c
        '
        Me.gamma_mc_c.Location = New System.Drawing.Point(355, 404)
        Me.gamma_mc_c.Name = "gamma_mc_c"
        Me.gamma_mc_c.Size = New System.Drawing.Size(65, 20)
        Me.gamma_mc_c.TabIndex = 21
        '
        'lf
        '
        Me.lf.Location = New System.Drawing.Point(355, 349)
        Me.lf.Name = "lf"
        Me.lf.Size = New System.Drawing.Size(65, 20)
        Me.lf.TabIndex = 19
        '
        'dnom
        '
        Me.dnom.Location = New System.Drawing.Point(355, 377)
        Me.dnom.Name = "dnom"
        Me.dnom.Size = New System.Drawing.Size(65, 20)
        Me.dnom.TabIndex = 20
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(305, 456)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(272, 13)
        Me.Label29.TabIndex = 123
        Me.Label29.Text = "Cisaillement - déplacements sous charge (ELS)"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(309, 485)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(26, 13)
        Me.Label30.TabIndex = 124
        Me.Label30.Text = "C = "
        '
        'cisaillement_els
        '
        Me.cisaillement_els.Location = New System.Drawing.Point(355, 482)
        Me.cisaillement_els.Name = "cisaillement_els"
        Me.cisaillement_els.Size = New System.Drawing.Size(65, 20)
        Me.cisaillement_els.TabIndex = 22
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(169, 147)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(15, 13)
        Me.Label31.TabIndex = 125
        Me.Label31.Text = "N"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(169, 235)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(15, 13)
        Me.Label32.TabIndex = 126
        Me.Label32.Text = "N"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(169, 549)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(15, 13)
        Me.Label33.TabIndex = 127
        Me.Label33.Text = "N"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(426, 147)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(15, 13)
        Me.Label34.TabIndex = 128
        Me.Label34.Text = "N"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(426, 485)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(15, 13)
        Me.Label35.TabIndex = 129
        Me.Label35.Text = "N"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(169, 352)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(23, 13)
        Me.Label36.TabIndex = 130
        Me.Label36.Text = "mm"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(169, 380)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(23, 13)
        Me.Label37.TabIndex = 131
        Me.Label37.Text = "mm"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(169, 407)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(23, 13)
        Me.Label38.TabIndex = 132
        Me.Label38.Text = "mm"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(169, 433)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(23, 13)
        Me.Label39.TabIndex = 133
        Me.Label39.Text = "mm"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(169, 459)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(23, 13)
        Me.Label40.TabIndex = 134
        Me.Label40.Text = "mm"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(426, 352)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(23, 13)
        Me.Label41.TabIndex = 135
        Me.Label41.Text = "mm"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(426, 380)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(23, 13)
        Me.Label42.TabIndex = 136
        Me.Label42.Text = "mm"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(371, 549)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(169, 52)
        Me.Label43.TabIndex = 137
        Me.Label43.Text = "Pour créer une nouvelle cheville : " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "--> écrivez un no" & _
            "m" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "--> remplissez les champs" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "--> cliquez sur" & _
            " ""Nouvelle cheville""."
        '
        'Catalogue_Chevilles
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(716, 655)
        Me.Controls.Add(Me.Label43)
        Me.Controls.Add(Me.Label42)
        Me.Controls.Add(Me.Label41)
        Me.Controls.Add(Me.Label40)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label34)
        Me.Controls.Add(Me.Label33)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.cisaillement_els)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.dnom)
        Me.Controls.Add(Me.lf)
        Me.Controls.Add(Me.gamma_mc_c)
        Me.Controls.Add(Me.gamma_mcp_c)
        Me.Controls.Add(Me.k)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.gamma_ms_c)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.vrks)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.traction_els)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.gamma_mc_t)
        Me.Controls.Add(Me.ccrsp)
        Me.Controls.Add(Me.scrsp)
        Me.Controls.Add(Me.ccrn)
        Me.Controls.Add(Me.scrn)
        Me.Controls.Add(Me.hef)
        Me.Controls.Add(Me.gamma_mp_t)
        Me.Controls.Add(Me.psi)
        Me.Controls.Add(Me.nrkp)
        Me.Controls.Add(Me.gamma_ms_t)
        Me.Controls.Add(Me.nrks)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.fermer)
        Me.Controls.Add(Me.nouvelle)
        Me.Controls.Add(Me.Supprimer)
        Me.Controls.Add(Me.Modifier)
        Me.Controls.Add(Me.nom)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Catalogue_Chevilles"
        Me.Text = "Catalogue_Chevilles"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents nom As System.Windows.Forms.TextBox
    Friend WithEvents Modifier As System.Windows.Forms.Button
    Friend WithEvents Supprimer As System.Windows.Forms.Button
    Friend WithEvents nouvelle As System.Windows.Forms.Button
    Friend WithEvents fermer As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents nrks As System.Windows.Forms.TextBox
    Friend WithEvents gamma_ms_t As System.Windows.Forms.TextBox
    Friend WithEvents nrkp As System.Windows.Forms.TextBox
    Friend WithEvents psi As System.Windows.Forms.TextBox
    Friend WithEvents gamma_mp_t As System.Windows.Forms.TextBox
    Friend WithEvents hef As System.Windows.Forms.TextBox
    Friend WithEvents scrn As System.Windows.Forms.TextBox
    Friend WithEvents ccrn As System.Windows.Forms.TextBox
    Friend WithEvents scrsp As System.Windows.Forms.TextBox
    Friend WithEvents ccrsp As System.Windows.Forms.TextBox
    Friend WithEvents gamma_mc_t As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents traction_els As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents vrks As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents gamma_ms_c As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents k As System.Windows.Forms.TextBox
    Friend WithEvents gamma_mcp_c As System.Windows.Forms.TextBox
    Friend WithEvents gamma_mc_c As System.Windows.Forms.TextBox
    Friend WithEvents lf As System.Windows.Forms.TextBox
    Friend WithEvents dnom As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents cisaillement_els As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
End Class
