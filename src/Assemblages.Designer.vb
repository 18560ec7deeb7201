<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Assemblages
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Assemblages))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.type_assemblages = New System.Windows.Forms.ListBox
        Me.nombre = New System.Windows.Forms.ListBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.orientation = New System.Windows.Forms.ListBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.val_l = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.val_h = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.val_a = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.val_b = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.normale = New System.Windows.Forms.ListBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.val_apotheme = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.val_contrainte_adm_soudure = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.diametre_boulons = New System.Windows.Forms.ListBox
        Me.validation = New System.Windows.Forms.Button
        Me.Label20 = New System.Windows.Forms.Label
        Me.val_contrainte_adm_traction = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.val_contrainte_adm_cisaillement = New System.Windows.Forms.TextBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label24 = New System.Windows.Forms.Label
        Me.noeud = New System.Windows.Forms.ListBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Bouton_fermer = New System.Windows.Forms.Button
        Me.Bouton_clear_type = New System.Windows.Forms.Button
        Me.aide_soudure_CODETI = New System.Windows.Forms.PictureBox
        Me.aide_boulons_CODETI = New System.Windows.Forms.PictureBox
        Me.aide_soudure_RCCM = New System.Windows.Forms.PictureBox
        Me.aide_boulons_RCCM = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        CType(Me.aide_soudure_CODETI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.aide_boulons_CODETI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.aide_soudure_RCCM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.aide_boulons_RCCM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(139, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Assemblage de la barre"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(157, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(19, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "n°"
        '
        'type_assemblages
        '
        Me.type_assemblages.FormattingEnabled = True
        Me.type_assemblages.Items.AddRange(New Object() {"Boulons", "Soudures"})
        Me.type_assemblages.Location = New System.Drawing.Point(12, 86)
        Me.type_assemblages.Name = "type_assemblages"
        Me.type_assemblages.Size = New System.Drawing.Size(59, 30)
        Me.type_assemblages.TabIndex = 4
        '
        'nombre
        '
        Me.nombre.FormattingEnabled = True
        Me.nombre.Items.AddRange(New Object() {"2", "4"})
        Me.nombre.Location = New System.Drawing.Point(77, 86)
        Me.nombre.Name = "nombre"
        Me.nombre.Size = New System.Drawing.Size(22, 43)
        Me.nombre.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(265, 86)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 13)
        Me.Label5.TabIndex = 71
        Me.Label5.Text = "Orientation"
        '
        'orientation
        '
        Me.orientation.FormattingEnabled = True
        Me.orientation.Location = New System.Drawing.Point(340, 86)
        Me.orientation.Name = "orientation"
        Me.orientation.Size = New System.Drawing.Size(28, 43)
        Me.orientation.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(286, 152)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 13)
        Me.Label6.TabIndex = 79
        Me.Label6.Text = "L = "
        '
        'val_l
        '
        Me.val_l.Location = New System.Drawing.Point(316, 149)
        Me.val_l.Name = "val_l"
        Me.val_l.Size = New System.Drawing.Size(50, 20)
        Me.val_l.TabIndex = 9
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(375, 152)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(25, 13)
        Me.Label7.TabIndex = 81
        Me.Label7.Text = "mm"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(286, 178)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(31, 13)
        Me.Label8.TabIndex = 82
        Me.Label8.Text = "H = "
        '
        'val_h
        '
        Me.val_h.Location = New System.Drawing.Point(316, 175)
        Me.val_h.Name = "val_h"
        Me.val_h.Size = New System.Drawing.Size(50, 20)
        Me.val_h.TabIndex = 10
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(375, 178)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(25, 13)
        Me.Label9.TabIndex = 84
        Me.Label9.Text = "mm"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(286, 204)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 13)
        Me.Label10.TabIndex = 85
        Me.Label10.Text = "a = "
        '
        'val_a
        '
        Me.val_a.Location = New System.Drawing.Point(316, 201)
        Me.val_a.Name = "val_a"
        Me.val_a.Size = New System.Drawing.Size(50, 20)
        Me.val_a.TabIndex = 11
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(375, 204)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(25, 13)
        Me.Label11.TabIndex = 87
        Me.Label11.Text = "mm"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(288, 234)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(29, 13)
        Me.Label12.TabIndex = 88
        Me.Label12.Text = "b = "
        '
        'val_b
        '
        Me.val_b.Location = New System.Drawing.Point(316, 231)
        Me.val_b.Name = "val_b"
        Me.val_b.Size = New System.Drawing.Size(52, 20)
        Me.val_b.TabIndex = 12
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(375, 234)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(25, 13)
        Me.Label13.TabIndex = 90
        Me.Label13.Text = "mm"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(136, 87)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(61, 13)
        Me.Label14.TabIndex = 91
        Me.Label14.Text = "Normale :"
        '
        'normale
        '
        Me.normale.FormattingEnabled = True
        Me.normale.Items.AddRange(New Object() {"X", "Y", "Z"})
        Me.normale.Location = New System.Drawing.Point(203, 86)
        Me.normale.Name = "normale"
        Me.normale.Size = New System.Drawing.Size(27, 43)
        Me.normale.TabIndex = 6
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(288, 267)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(78, 13)
        Me.Label15.TabIndex = 93
        Me.Label15.Text = "Apothème = "
        '
        'val_apotheme
        '
        Me.val_apotheme.Location = New System.Drawing.Point(387, 264)
        Me.val_apotheme.Name = "val_apotheme"
        Me.val_apotheme.Size = New System.Drawing.Size(50, 20)
        Me.val_apotheme.TabIndex = 13
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(443, 267)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(25, 13)
        Me.Label16.TabIndex = 95
        Me.Label16.Text = "mm"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(288, 307)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(106, 13)
        Me.Label17.TabIndex = 96
        Me.Label17.Text = "σ adm soudure = "
        '
        'val_contrainte_adm_soudure
        '
        Me.val_contrainte_adm_soudure.Location = New System.Drawing.Point(387, 304)
        Me.val_contrainte_adm_soudure.Name = "val_contrainte_adm_soudure"
        Me.val_contrainte_adm_soudure.Size = New System.Drawing.Size(50, 20)
        Me.val_contrainte_adm_soudure.TabIndex = 14
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(443, 307)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(32, 13)
        Me.Label18.TabIndex = 98
        Me.Label18.Text = "MPa"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(531, 267)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(72, 13)
        Me.Label19.TabIndex = 99
        Me.Label19.Text = "Diamètre = "
        '
        'diametre_boulons
        '
        Me.diametre_boulons.FormattingEnabled = True
        Me.diametre_boulons.Items.AddRange(New Object() {"M6", "M8", "M10", "M12", "M14", "M16", "M18", "M20", "M22", "M24", "M27", "M30", "M33", "M36", "M39"})
        Me.diametre_boulons.Location = New System.Drawing.Point(534, 283)
        Me.diametre_boulons.Name = "diametre_boulons"
        Me.diametre_boulons.Size = New System.Drawing.Size(59, 82)
        Me.diametre_boulons.TabIndex = 17
        '
        'validation
        '
        Me.validation.Location = New System.Drawing.Point(563, 432)
        Me.validation.Name = "validation"
        Me.validation.Size = New System.Drawing.Size(30, 23)
        Me.validation.TabIndex = 101
        Me.validation.Text = "OK"
        Me.validation.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(288, 344)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(104, 13)
        Me.Label20.TabIndex = 102
        Me.Label20.Text = "σ adm traction = "
        '
        'val_contrainte_adm_traction
        '
        Me.val_contrainte_adm_traction.Location = New System.Drawing.Point(387, 341)
        Me.val_contrainte_adm_traction.Name = "val_contrainte_adm_traction"
        Me.val_contrainte_adm_traction.Size = New System.Drawing.Size(50, 20)
        Me.val_contrainte_adm_traction.TabIndex = 15
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(443, 344)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(32, 13)
        Me.Label21.TabIndex = 104
        Me.Label21.Text = "MPa"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(288, 377)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(97, 13)
        Me.Label22.TabIndex = 105
        Me.Label22.Text = "σ adm cisaill. = "
        '
        'val_contrainte_adm_cisaillement
        '
        Me.val_contrainte_adm_cisaillement.Location = New System.Drawing.Point(387, 374)
        Me.val_contrainte_adm_cisaillement.Name = "val_contrainte_adm_cisaillement"
        Me.val_contrainte_adm_cisaillement.Size = New System.Drawing.Size(50, 20)
        Me.val_contrainte_adm_cisaillement.TabIndex = 16
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(443, 377)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(32, 13)
        Me.Label23.TabIndex = 107
        Me.Label23.Text = "MPa"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "platine1124.jpg")
        Me.ImageList1.Images.SetKeyName(1, "platine1134.jpg")
        Me.ImageList1.Images.SetKeyName(2, "platine1244.jpg")
        Me.ImageList1.Images.SetKeyName(3, "platine3114.jpg")
        Me.ImageList1.Images.SetKeyName(4, "platine3124.jpg")
        Me.ImageList1.Images.SetKeyName(5, "platine3244.jpg")
        Me.ImageList1.Images.SetKeyName(6, "platine2244.JPG")
        Me.ImageList1.Images.SetKeyName(7, "platine2114.JPG")
        Me.ImageList1.Images.SetKeyName(8, "platine2134.JPG")
        Me.ImageList1.Images.SetKeyName(9, "soudure3244.jpg")
        Me.ImageList1.Images.SetKeyName(10, "soudure1124.jpg")
        Me.ImageList1.Images.SetKeyName(11, "soudure1134.jpg")
        Me.ImageList1.Images.SetKeyName(12, "soudure1244.jpg")
        Me.ImageList1.Images.SetKeyName(13, "soudure2114.jpg")
        Me.ImageList1.Images.SetKeyName(14, "soudure2134.jpg")
        Me.ImageList1.Images.SetKeyName(15, "soudure2244.jpg")
        Me.ImageList1.Images.SetKeyName(16, "soudure3114.jpg")
        Me.ImageList1.Images.SetKeyName(17, "soudure3124.jpg")
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Red
        Me.Label24.Location = New System.Drawing.Point(230, 12)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(104, 13)
        Me.Label24.TabIndex = 108
        Me.Label24.Text = "Noeud à calculer"
        '
        'noeud
        '
        Me.noeud.FormattingEnabled = True
        Me.noeud.Location = New System.Drawing.Point(340, 12)
        Me.noeud.Name = "noeud"
        Me.noeud.Size = New System.Drawing.Size(45, 30)
        Me.noeud.TabIndex = 8
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Red
        Me.Label25.Location = New System.Drawing.Point(402, 13)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(174, 24)
        Me.Label25.TabIndex = 109
        Me.Label25.Text = "(noeud sur lequel on récupère les torseurs" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "pour les calculs des assemblages)"
        '
        'Bouton_fermer
        '
        Me.Bouton_fermer.Location = New System.Drawing.Point(468, 432)
        Me.Bouton_fermer.Name = "Bouton_fermer"
        Me.Bouton_fermer.Size = New System.Drawing.Size(64, 23)
        Me.Bouton_fermer.TabIndex = 110
        Me.Bouton_fermer.Text = "Fermer"
        Me.Bouton_fermer.UseVisualStyleBackColor = True
        '
        'Bouton_clear_type
        '
        Me.Bouton_clear_type.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bouton_clear_type.Location = New System.Drawing.Point(24, 119)
        Me.Bouton_clear_type.Name = "Bouton_clear_type"
        Me.Bouton_clear_type.Size = New System.Drawing.Size(37, 23)
        Me.Bouton_clear_type.TabIndex = 113
        Me.Bouton_clear_type.Text = "Clear"
        Me.Bouton_clear_type.UseVisualStyleBackColor = True
        '
        'aide_soudure_CODETI
        '
        Me.aide_soudure_CODETI.Image = My.Resources.Resources.aide2
        Me.aide_soudure_CODETI.Location = New System.Drawing.Point(478, 264)
        Me.aide_soudure_CODETI.Name = "aide_soudure_CODETI"
        Me.aide_soudure_CODETI.Size = New System.Drawing.Size(18, 20)
        Me.aide_soudure_CODETI.TabIndex = 116
        Me.aide_soudure_CODETI.TabStop = False
        '
        'aide_boulons_CODETI
        '
        Me.aide_boulons_CODETI.Image = My.Resources.Resources.aide2
        Me.aide_boulons_CODETI.Location = New System.Drawing.Point(501, 357)
        Me.aide_boulons_CODETI.Name = "aide_boulons_CODETI"
        Me.aide_boulons_CODETI.Size = New System.Drawing.Size(18, 20)
        Me.aide_boulons_CODETI.TabIndex = 115
        Me.aide_boulons_CODETI.TabStop = False
        '
        'aide_soudure_RCCM
        '
        Me.aide_soudure_RCCM.Image = My.Resources.Resources.aide2
        Me.aide_soudure_RCCM.Location = New System.Drawing.Point(479, 307)
        Me.aide_soudure_RCCM.Name = "aide_soudure_RCCM"
        Me.aide_soudure_RCCM.Size = New System.Drawing.Size(18, 20)
        Me.aide_soudure_RCCM.TabIndex = 112
        Me.aide_soudure_RCCM.TabStop = False
        '
        'aide_boulons_RCCM
        '
        Me.aide_boulons_RCCM.Image = My.Resources.Resources.aide2
        Me.aide_boulons_RCCM.Location = New System.Drawing.Point(478, 357)
        Me.aide_boulons_RCCM.Name = "aide_boulons_RCCM"
        Me.aide_boulons_RCCM.Size = New System.Drawing.Size(18, 20)
        Me.aide_boulons_RCCM.TabIndex = 111
        Me.aide_boulons_RCCM.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(12, 152)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(256, 256)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 65
        Me.PictureBox1.TabStop = False
        '
        'Assemblages
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(618, 472)
        Me.Controls.Add(Me.aide_soudure_CODETI)
        Me.Controls.Add(Me.aide_boulons_CODETI)
        Me.Controls.Add(Me.Bouton_clear_type)
        Me.Controls.Add(Me.aide_soudure_RCCM)
        Me.Controls.Add(Me.aide_boulons_RCCM)
        Me.Controls.Add(Me.Bouton_fermer)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.noeud)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.val_contrainte_adm_cisaillement)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.val_contrainte_adm_traction)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.validation)
        Me.Controls.Add(Me.diametre_boulons)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.val_contrainte_adm_soudure)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.val_apotheme)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.normale)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.val_b)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.val_a)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.val_h)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.val_l)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.orientation)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.nombre)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.type_assemblages)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Assemblages"
        Me.Text = "Assemblages"
        CType(Me.aide_soudure_CODETI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.aide_boulons_CODETI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.aide_soudure_RCCM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.aide_boulons_RCCM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents type_assemblages As System.Windows.Forms.ListBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents nombre As System.Windows.Forms.ListBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents orientation As System.Windows.Forms.ListBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents val_l As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents val_h As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents val_a As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents val_b As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents normale As System.Windows.Forms.ListBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents val_apotheme As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents val_contrainte_adm_soudure As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents diametre_boulons As System.Windows.Forms.ListBox
    Friend WithEvents validation As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents val_contrainte_adm_traction As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents val_contrainte_adm_cisaillement As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents noeud As System.Windows.Forms.ListBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Bouton_fermer As System.Windows.Forms.Button
    Friend WithEvents aide_boulons_RCCM As System.Windows.Forms.PictureBox
    Friend WithEvents aide_soudure_RCCM As System.Windows.Forms.PictureBox
    Friend WithEvents Bouton_clear_type As System.Windows.Forms.Button
    Friend WithEvents aide_boulons_CODETI As System.Windows.Forms.PictureBox
    Friend WithEvents aide_soudure_CODETI As System.Windows.Forms.PictureBox
End Class
