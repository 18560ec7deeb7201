<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ancrage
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Ancrage))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.normale_platine = New System.Windows.Forms.ListBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.val_nombre_chevilles = New System.Windows.Forms.ListBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.val_axe_chevilles = New System.Windows.Forms.ListBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.val_axe_bord = New System.Windows.Forms.ListBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.val_d = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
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
        Me.val_ep = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.validation = New System.Windows.Forms.Button
        Me.CheckBox1_traction = New System.Windows.Forms.CheckBox
        Me.type_chevilles = New System.Windows.Forms.ListBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.beton_fissure = New System.Windows.Forms.ListBox
        Me.coef_pp = New System.Windows.Forms.CheckBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.beton_durete = New System.Windows.Forms.ListBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.beton_profondeur = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.noeud_traite = New System.Windows.Forms.Label
        Me.Bouton_clear_type = New System.Windows.Forms.Button
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "platine1122.gif")
        Me.ImageList1.Images.SetKeyName(1, "platine1123.gif")
        Me.ImageList1.Images.SetKeyName(2, "platine1124.gif")
        Me.ImageList1.Images.SetKeyName(3, "platine1132.gif")
        Me.ImageList1.Images.SetKeyName(4, "platine1133.gif")
        Me.ImageList1.Images.SetKeyName(5, "platine1134.gif")
        Me.ImageList1.Images.SetKeyName(6, "platine1242.gif")
        Me.ImageList1.Images.SetKeyName(7, "platine1243.gif")
        Me.ImageList1.Images.SetKeyName(8, "platine1244.gif")
        Me.ImageList1.Images.SetKeyName(9, "platine2111.gif")
        Me.ImageList1.Images.SetKeyName(10, "platine2113.gif")
        Me.ImageList1.Images.SetKeyName(11, "platine2114.gif")
        Me.ImageList1.Images.SetKeyName(12, "platine2131.gif")
        Me.ImageList1.Images.SetKeyName(13, "platine2133.gif")
        Me.ImageList1.Images.SetKeyName(14, "platine2134.gif")
        Me.ImageList1.Images.SetKeyName(15, "platine2241.gif")
        Me.ImageList1.Images.SetKeyName(16, "platine2243.gif")
        Me.ImageList1.Images.SetKeyName(17, "platine2244.gif")
        Me.ImageList1.Images.SetKeyName(18, "platine3111.gif")
        Me.ImageList1.Images.SetKeyName(19, "platine3112.gif")
        Me.ImageList1.Images.SetKeyName(20, "platine3114.gif")
        Me.ImageList1.Images.SetKeyName(21, "platine3121.gif")
        Me.ImageList1.Images.SetKeyName(22, "platine3122.gif")
        Me.ImageList1.Images.SetKeyName(23, "platine3124.gif")
        Me.ImageList1.Images.SetKeyName(24, "platine3241.gif")
        Me.ImageList1.Images.SetKeyName(25, "platine3242.gif")
        Me.ImageList1.Images.SetKeyName(26, "platine3244.gif")
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(15, 158)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(256, 256)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 64
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 55)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 13)
        Me.Label1.TabIndex = 65
        Me.Label1.Text = "Normale à la platine :"
        '
        'normale_platine
        '
        Me.normale_platine.FormattingEnabled = True
        Me.normale_platine.Items.AddRange(New Object() {"X", "Y", "Z"})
        Me.normale_platine.Location = New System.Drawing.Point(154, 44)
        Me.normale_platine.Name = "normale_platine"
        Me.normale_platine.Size = New System.Drawing.Size(27, 43)
        Me.normale_platine.TabIndex = 66
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(357, 20)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(103, 13)
        Me.Label37.TabIndex = 67
        Me.Label37.Text = "Type d'ancrage :"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(457, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 13)
        Me.Label2.TabIndex = 68
        Me.Label2.Text = "Chevilles"
        '
        'val_nombre_chevilles
        '
        Me.val_nombre_chevilles.FormattingEnabled = True
        Me.val_nombre_chevilles.Location = New System.Drawing.Point(516, 20)
        Me.val_nombre_chevilles.Name = "val_nombre_chevilles"
        Me.val_nombre_chevilles.Size = New System.Drawing.Size(19, 43)
        Me.val_nombre_chevilles.TabIndex = 69
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(555, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 13)
        Me.Label3.TabIndex = 70
        Me.Label3.Text = "Orientation"
        '
        'val_axe_chevilles
        '
        Me.val_axe_chevilles.FormattingEnabled = True
        Me.val_axe_chevilles.Location = New System.Drawing.Point(623, 20)
        Me.val_axe_chevilles.Name = "val_axe_chevilles"
        Me.val_axe_chevilles.Size = New System.Drawing.Size(28, 56)
        Me.val_axe_chevilles.TabIndex = 71
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(357, 89)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(61, 13)
        Me.Label25.TabIndex = 72
        Me.Label25.Text = "Bord libre"
        '
        'val_axe_bord
        '
        Me.val_axe_bord.FormattingEnabled = True
        Me.val_axe_bord.Location = New System.Drawing.Point(422, 67)
        Me.val_axe_bord.Name = "val_axe_bord"
        Me.val_axe_bord.Size = New System.Drawing.Size(38, 56)
        Me.val_axe_bord.TabIndex = 73
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(482, 89)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(25, 13)
        Me.Label26.TabIndex = 74
        Me.Label26.Text = "d ="
        '
        'val_d
        '
        Me.val_d.Location = New System.Drawing.Point(505, 86)
        Me.val_d.Name = "val_d"
        Me.val_d.Size = New System.Drawing.Size(30, 20)
        Me.val_d.TabIndex = 75
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(541, 89)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(25, 13)
        Me.Label27.TabIndex = 76
        Me.Label27.Text = "mm"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(375, 309)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(146, 13)
        Me.Label35.TabIndex = 77
        Me.Label35.Text = "Géométrie de la platine :"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(361, 337)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(29, 13)
        Me.Label6.TabIndex = 78
        Me.Label6.Text = "L = "
        '
        'val_l
        '
        Me.val_l.Location = New System.Drawing.Point(383, 334)
        Me.val_l.Name = "val_l"
        Me.val_l.Size = New System.Drawing.Size(39, 20)
        Me.val_l.TabIndex = 79
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(424, 337)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(25, 13)
        Me.Label7.TabIndex = 80
        Me.Label7.Text = "mm"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(464, 337)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(31, 13)
        Me.Label8.TabIndex = 81
        Me.Label8.Text = "H = "
        '
        'val_h
        '
        Me.val_h.Location = New System.Drawing.Point(489, 334)
        Me.val_h.Name = "val_h"
        Me.val_h.Size = New System.Drawing.Size(34, 20)
        Me.val_h.TabIndex = 82
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(523, 337)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(25, 13)
        Me.Label9.TabIndex = 83
        Me.Label9.Text = "mm"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(361, 363)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(29, 13)
        Me.Label10.TabIndex = 84
        Me.Label10.Text = "a = "
        '
        'val_a
        '
        Me.val_a.Location = New System.Drawing.Point(383, 360)
        Me.val_a.Name = "val_a"
        Me.val_a.Size = New System.Drawing.Size(39, 20)
        Me.val_a.TabIndex = 85
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(424, 360)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(25, 13)
        Me.Label11.TabIndex = 86
        Me.Label11.Text = "mm"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(464, 363)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(29, 13)
        Me.Label12.TabIndex = 87
        Me.Label12.Text = "b = "
        '
        'val_b
        '
        Me.val_b.Location = New System.Drawing.Point(489, 360)
        Me.val_b.Name = "val_b"
        Me.val_b.Size = New System.Drawing.Size(35, 20)
        Me.val_b.TabIndex = 88
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(523, 363)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(25, 13)
        Me.Label13.TabIndex = 89
        Me.Label13.Text = "mm"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(361, 391)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(29, 13)
        Me.Label14.TabIndex = 90
        Me.Label14.Text = "e = "
        '
        'val_ep
        '
        Me.val_ep.Location = New System.Drawing.Point(386, 388)
        Me.val_ep.Name = "val_ep"
        Me.val_ep.Size = New System.Drawing.Size(24, 20)
        Me.val_ep.TabIndex = 91
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(416, 391)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(25, 13)
        Me.Label15.TabIndex = 92
        Me.Label15.Text = "mm"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(446, 391)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(69, 13)
        Me.Label24.TabIndex = 93
        Me.Label24.Text = "(épaisseur)"
        '
        'validation
        '
        Me.validation.Location = New System.Drawing.Point(767, 391)
        Me.validation.Name = "validation"
        Me.validation.Size = New System.Drawing.Size(30, 23)
        Me.validation.TabIndex = 94
        Me.validation.Text = "OK"
        Me.validation.UseVisualStyleBackColor = True
        '
        'CheckBox1_traction
        '
        Me.CheckBox1_traction.AutoSize = True
        Me.CheckBox1_traction.BackColor = System.Drawing.Color.Transparent
        Me.CheckBox1_traction.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1_traction.Location = New System.Drawing.Point(198, 54)
        Me.CheckBox1_traction.Name = "CheckBox1_traction"
        Me.CheckBox1_traction.Size = New System.Drawing.Size(73, 17)
        Me.CheckBox1_traction.TabIndex = 97
        Me.CheckBox1_traction.Text = "Traction"
        Me.CheckBox1_traction.UseVisualStyleBackColor = False
        '
        'type_chevilles
        '
        Me.type_chevilles.FormattingEnabled = True
        Me.type_chevilles.Location = New System.Drawing.Point(460, 132)
        Me.type_chevilles.Name = "type_chevilles"
        Me.type_chevilles.Size = New System.Drawing.Size(132, 108)
        Me.type_chevilles.TabIndex = 98
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(620, 135)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(40, 13)
        Me.Label16.TabIndex = 100
        Me.Label16.Text = "Béton"
        '
        'beton_fissure
        '
        Me.beton_fissure.FormattingEnabled = True
        Me.beton_fissure.Items.AddRange(New Object() {"Fissuré", "Non fissuré"})
        Me.beton_fissure.Location = New System.Drawing.Point(623, 158)
        Me.beton_fissure.Name = "beton_fissure"
        Me.beton_fissure.Size = New System.Drawing.Size(66, 43)
        Me.beton_fissure.TabIndex = 101
        '
        'coef_pp
        '
        Me.coef_pp.AutoSize = True
        Me.coef_pp.BackColor = System.Drawing.Color.Transparent
        Me.coef_pp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.coef_pp.Location = New System.Drawing.Point(364, 252)
        Me.coef_pp.Name = "coef_pp"
        Me.coef_pp.Size = New System.Drawing.Size(435, 43)
        Me.coef_pp.TabIndex = 102
        Me.coef_pp.Text = "Coefficient réducteur de 1.5" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Obligatoire dans certains cas --> TE" & _
            "GG ind. D prescriptions particulières" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Recommandé systématiquement (cf dossier de qualification" & _
            ")"
        Me.coef_pp.UseVisualStyleBackColor = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(361, 171)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(91, 13)
        Me.Label17.TabIndex = 103
        Me.Label17.Text = "Type cheville :"
        '
        'beton_durete
        '
        Me.beton_durete.FormattingEnabled = True
        Me.beton_durete.Items.AddRange(New Object() {"25 MPa", "30 MPa", "35 MPa", "40 MPa", "45 MPa", "50 MPa", "55 MPa", "60 MPa"})
        Me.beton_durete.Location = New System.Drawing.Point(701, 135)
        Me.beton_durete.Name = "beton_durete"
        Me.beton_durete.Size = New System.Drawing.Size(75, 69)
        Me.beton_durete.TabIndex = 104
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(620, 219)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 13)
        Me.Label5.TabIndex = 105
        Me.Label5.Text = "Profondeur"
        '
        'beton_profondeur
        '
        Me.beton_profondeur.Location = New System.Drawing.Point(695, 216)
        Me.beton_profondeur.Name = "beton_profondeur"
        Me.beton_profondeur.Size = New System.Drawing.Size(50, 20)
        Me.beton_profondeur.TabIndex = 106
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(751, 219)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(25, 13)
        Me.Label18.TabIndex = 107
        Me.Label18.Text = "mm"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Black
        Me.Label19.Location = New System.Drawing.Point(13, 90)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(261, 60)
        Me.Label19.TabIndex = 109
        Me.Label19.Text = resources.GetString("Label19.Text")
        '
        'noeud_traite
        '
        Me.noeud_traite.AutoSize = True
        Me.noeud_traite.BackColor = System.Drawing.Color.Transparent
        Me.noeud_traite.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.noeud_traite.ForeColor = System.Drawing.Color.Red
        Me.noeud_traite.Location = New System.Drawing.Point(12, 9)
        Me.noeud_traite.Name = "noeud_traite"
        Me.noeud_traite.Size = New System.Drawing.Size(77, 13)
        Me.noeud_traite.TabIndex = 110
        Me.noeud_traite.Text = "Noeud traité"
        '
        'Bouton_clear_type
        '
        Me.Bouton_clear_type.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bouton_clear_type.Location = New System.Drawing.Point(149, 15)
        Me.Bouton_clear_type.Name = "Bouton_clear_type"
        Me.Bouton_clear_type.Size = New System.Drawing.Size(37, 23)
        Me.Bouton_clear_type.TabIndex = 114
        Me.Bouton_clear_type.Text = "Clear"
        Me.Bouton_clear_type.UseVisualStyleBackColor = True
        '
        'Ancrage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.fond5
        Me.ClientSize = New System.Drawing.Size(812, 427)
        Me.Controls.Add(Me.Bouton_clear_type)
        Me.Controls.Add(Me.noeud_traite)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.beton_profondeur)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.beton_durete)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.coef_pp)
        Me.Controls.Add(Me.beton_fissure)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.type_chevilles)
        Me.Controls.Add(Me.CheckBox1_traction)
        Me.Controls.Add(Me.validation)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.val_ep)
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
        Me.Controls.Add(Me.Label35)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.val_d)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.val_axe_bord)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.val_axe_chevilles)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.val_nombre_chevilles)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label37)
        Me.Controls.Add(Me.normale_platine)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Name = "Ancrage"
        Me.Text = "Ancrage"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents normale_platine As System.Windows.Forms.ListBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents val_nombre_chevilles As System.Windows.Forms.ListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents val_axe_chevilles As System.Windows.Forms.ListBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents val_axe_bord As System.Windows.Forms.ListBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents val_d As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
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
    Friend WithEvents val_ep As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents validation As System.Windows.Forms.Button
    Friend WithEvents CheckBox1_traction As System.Windows.Forms.CheckBox
    Friend WithEvents type_chevilles As System.Windows.Forms.ListBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents beton_fissure As System.Windows.Forms.ListBox
    Friend WithEvents coef_pp As System.Windows.Forms.CheckBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents beton_durete As System.Windows.Forms.ListBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents beton_profondeur As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents noeud_traite As System.Windows.Forms.Label
    Friend WithEvents Bouton_clear_type As System.Windows.Forms.Button

End Class
