Partial Class Graphique
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Graphique))
        Me.Combo_charge = New System.Windows.Forms.ComboBox()
        Me.Combo_deformee = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Textbox_zoom_deformee = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TextBox_diamètre_chargement = New System.Windows.Forms.TextBox()
        Me.TextBox_taille_chargement = New System.Windows.Forms.TextBox()
        Me.TextBox_rayon_cheville = New System.Windows.Forms.TextBox()
        Me.TextBox_taille_blocage = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.SplitContainer = New System.Windows.Forms.SplitContainer()
        Me.TabControl_Menu = New System.Windows.Forms.TabControl()
        Me.TabPage_Vue = New System.Windows.Forms.TabPage()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TabPage_Edition = New System.Windows.Forms.TabPage()
        Me.TabControl_Edition = New System.Windows.Forms.TabControl()
        Me.TabPage_Plan = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ComboBox_Taille_Case = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Label_Plan_Hauteur = New System.Windows.Forms.Label()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.GroupBox_Alignement = New System.Windows.Forms.GroupBox()
        Me.CheckBox_Plan_X = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Plan_Y = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Plan_Z = New System.Windows.Forms.CheckBox()
        Me.TabPage_Noeuds = New System.Windows.Forms.TabPage()
        Me.Button_Nettoyer_Noeuds = New System.Windows.Forms.Button()
        Me.Panel_Noeud_Bouton_droite = New System.Windows.Forms.Panel()
        Me.GroupBox_Coordonnee = New System.Windows.Forms.GroupBox()
        Me.Label_Coordonnee = New System.Windows.Forms.Label()
        Me.CheckBox_Deplacer_Noeud = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Ajouter_Noeud = New System.Windows.Forms.CheckBox()
        Me.Button_Supprimer_Noeud = New System.Windows.Forms.Button()
        Me.TabPage_Barres = New System.Windows.Forms.TabPage()
        Me.CheckBox_Dupliquer_Barre = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Deplacer_Barre = New System.Windows.Forms.CheckBox()
        Me.Button_Supprimer_Barre = New System.Windows.Forms.Button()
        Me.CheckBox_Lier_Noeuds = New System.Windows.Forms.CheckBox()
        Me.ComboBox_taille_police = New System.Windows.Forms.ComboBox()
        Me.ComboBox_vitesse_translation = New System.Windows.Forms.ComboBox()
        Me.ToolTip_bouton = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer_Boucle = New System.Windows.Forms.Timer(Me.components)
        Me.Bouton_jumelle = New System.Windows.Forms.Button()
        Me.Bouton_relachement = New System.Windows.Forms.Button()
        Me.Bouton_3D = New System.Windows.Forms.Button()
        Me.Bouton_screenshot = New System.Windows.Forms.Button()
        Me.Bouton_barre = New System.Windows.Forms.Button()
        Me.Bouton_Aide = New System.Windows.Forms.Button()
        Me.Bouton_vue = New System.Windows.Forms.Button()
        Me.Bouton_assemblage = New System.Windows.Forms.Button()
        Me.Bouton_noeud = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Bouton_local = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Bouton_ancrage = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.PictureBox_Render = New System.Windows.Forms.PictureBox()
        Me.SplitContainer.Panel1.SuspendLayout()
        Me.SplitContainer.Panel2.SuspendLayout()
        Me.SplitContainer.SuspendLayout()
        Me.TabControl_Menu.SuspendLayout()
        Me.TabPage_Vue.SuspendLayout()
        Me.TabPage_Edition.SuspendLayout()
        Me.TabControl_Edition.SuspendLayout()
        Me.TabPage_Plan.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox_Alignement.SuspendLayout()
        Me.TabPage_Noeuds.SuspendLayout()
        Me.Panel_Noeud_Bouton_droite.SuspendLayout()
        Me.GroupBox_Coordonnee.SuspendLayout()
        Me.TabPage_Barres.SuspendLayout()
        CType(Me.PictureBox_Render, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Combo_charge
        '
        Me.Combo_charge.FormattingEnabled = True
        Me.Combo_charge.Location = New System.Drawing.Point(393, 52)
        Me.Combo_charge.Name = "Combo_charge"
        Me.Combo_charge.Size = New System.Drawing.Size(86, 21)
        Me.Combo_charge.TabIndex = 12
        Me.ToolTip_bouton.SetToolTip(Me.Combo_charge, "Chargement")
        '
        'Combo_deformee
        '
        Me.Combo_deformee.FormattingEnabled = True
        Me.Combo_deformee.Location = New System.Drawing.Point(393, 15)
        Me.Combo_deformee.Name = "Combo_deformee"
        Me.Combo_deformee.Size = New System.Drawing.Size(86, 21)
        Me.Combo_deformee.TabIndex = 13
        Me.ToolTip_bouton.SetToolTip(Me.Combo_deformee, "Déformée")
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(591, 96)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(73, 20)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Chargement : "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip_bouton.SetToolTip(Me.Label1, "Chargement")
        Me.Label1.Visible = False
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(500, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(69, 20)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Déformée :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Visible = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.Location = New System.Drawing.Point(690, 97)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 20)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "Zoom déformée :"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.Visible = False
        '
        'Textbox_zoom_deformee
        '
        Me.Textbox_zoom_deformee.Location = New System.Drawing.Point(896, 68)
        Me.Textbox_zoom_deformee.Name = "Textbox_zoom_deformee"
        Me.Textbox_zoom_deformee.Size = New System.Drawing.Size(56, 20)
        Me.Textbox_zoom_deformee.TabIndex = 14
        Me.ToolTip_bouton.SetToolTip(Me.Textbox_zoom_deformee, "Zoom déformée")
        Me.Textbox_zoom_deformee.Visible = False
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(591, 66)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 21)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Taille police : "
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.Visible = False
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(500, 67)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 21)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "Taille symbole : "
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label5.Visible = False
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(500, 42)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(69, 20)
        Me.Label6.TabIndex = 15
        Me.Label6.Text = "V translation :"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label6.Visible = False
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(591, 42)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(71, 20)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Rayon cheville :"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip_bouton.SetToolTip(Me.Label7, "Rayon des chevilles")
        Me.Label7.Visible = False
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label8.Location = New System.Drawing.Point(690, 68)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(84, 20)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Taille chargement : "
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label8.Visible = False
        '
        'TextBox_diamètre_chargement
        '
        Me.TextBox_diamètre_chargement.Location = New System.Drawing.Point(896, 11)
        Me.TextBox_diamètre_chargement.Name = "TextBox_diamètre_chargement"
        Me.TextBox_diamètre_chargement.Size = New System.Drawing.Size(56, 20)
        Me.TextBox_diamètre_chargement.TabIndex = 11
        Me.ToolTip_bouton.SetToolTip(Me.TextBox_diamètre_chargement, "Diamètre des chargements")
        Me.TextBox_diamètre_chargement.Visible = False
        '
        'TextBox_taille_chargement
        '
        Me.TextBox_taille_chargement.Location = New System.Drawing.Point(896, 36)
        Me.TextBox_taille_chargement.Name = "TextBox_taille_chargement"
        Me.TextBox_taille_chargement.Size = New System.Drawing.Size(56, 20)
        Me.TextBox_taille_chargement.TabIndex = 10
        Me.ToolTip_bouton.SetToolTip(Me.TextBox_taille_chargement, "Taille des chargements")
        Me.TextBox_taille_chargement.Visible = False
        '
        'TextBox_rayon_cheville
        '
        Me.TextBox_rayon_cheville.Location = New System.Drawing.Point(834, 11)
        Me.TextBox_rayon_cheville.Name = "TextBox_rayon_cheville"
        Me.TextBox_rayon_cheville.Size = New System.Drawing.Size(56, 20)
        Me.TextBox_rayon_cheville.TabIndex = 9
        Me.ToolTip_bouton.SetToolTip(Me.TextBox_rayon_cheville, "Rayon des chevilles")
        Me.TextBox_rayon_cheville.Visible = False
        '
        'TextBox_taille_blocage
        '
        Me.TextBox_taille_blocage.Location = New System.Drawing.Point(772, 36)
        Me.TextBox_taille_blocage.Name = "TextBox_taille_blocage"
        Me.TextBox_taille_blocage.Size = New System.Drawing.Size(56, 20)
        Me.TextBox_taille_blocage.TabIndex = 7
        Me.ToolTip_bouton.SetToolTip(Me.TextBox_taille_blocage, "Taille des symboles")
        Me.TextBox_taille_blocage.Visible = False
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(690, 42)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(70, 20)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Ø chargement : "
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label9.Visible = False
        '
        'SplitContainer
        '
        Me.SplitContainer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer.IsSplitterFixed = True
        Me.SplitContainer.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer.Name = "SplitContainer"
        Me.SplitContainer.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer.Panel1
        '
        Me.SplitContainer.Panel1.Controls.Add(Me.TabControl_Menu)
        Me.SplitContainer.Panel1.Controls.Add(Me.TextBox_diamètre_chargement)
        Me.SplitContainer.Panel1.Controls.Add(Me.Label2)
        Me.SplitContainer.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainer.Panel1.Controls.Add(Me.ComboBox_taille_police)
        Me.SplitContainer.Panel1.Controls.Add(Me.ComboBox_vitesse_translation)
        Me.SplitContainer.Panel1.Controls.Add(Me.Label4)
        Me.SplitContainer.Panel1.Controls.Add(Me.Textbox_zoom_deformee)
        Me.SplitContainer.Panel1.Controls.Add(Me.Label5)
        Me.SplitContainer.Panel1.Controls.Add(Me.Label3)
        Me.SplitContainer.Panel1.Controls.Add(Me.Label6)
        Me.SplitContainer.Panel1.Controls.Add(Me.TextBox_taille_blocage)
        Me.SplitContainer.Panel1.Controls.Add(Me.Label7)
        Me.SplitContainer.Panel1.Controls.Add(Me.Label8)
        Me.SplitContainer.Panel1.Controls.Add(Me.Label9)
        Me.SplitContainer.Panel1.Controls.Add(Me.TextBox_rayon_cheville)
        Me.SplitContainer.Panel1.Controls.Add(Me.TextBox_taille_chargement)
        Me.SplitContainer.Panel1MinSize = 100
        '
        'SplitContainer.Panel2
        '
        Me.SplitContainer.Panel2.BackColor = System.Drawing.Color.Black
        Me.SplitContainer.Panel2.Controls.Add(Me.PictureBox_Render)
        Me.SplitContainer.Size = New System.Drawing.Size(494, 588)
        Me.SplitContainer.SplitterDistance = 117
        Me.SplitContainer.TabIndex = 19
        '
        'TabControl_Menu
        '
        Me.TabControl_Menu.Controls.Add(Me.TabPage_Vue)
        Me.TabControl_Menu.Controls.Add(Me.TabPage_Edition)
        Me.TabControl_Menu.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl_Menu.Location = New System.Drawing.Point(0, 0)
        Me.TabControl_Menu.Name = "TabControl_Menu"
        Me.TabControl_Menu.SelectedIndex = 0
        Me.TabControl_Menu.Size = New System.Drawing.Size(490, 113)
        Me.TabControl_Menu.TabIndex = 105
        '
        'TabPage_Vue
        '
        Me.TabPage_Vue.Controls.Add(Me.Bouton_jumelle)
        Me.TabPage_Vue.Controls.Add(Me.Label11)
        Me.TabPage_Vue.Controls.Add(Me.Label10)
        Me.TabPage_Vue.Controls.Add(Me.Bouton_relachement)
        Me.TabPage_Vue.Controls.Add(Me.Bouton_3D)
        Me.TabPage_Vue.Controls.Add(Me.Bouton_screenshot)
        Me.TabPage_Vue.Controls.Add(Me.Bouton_barre)
        Me.TabPage_Vue.Controls.Add(Me.Bouton_Aide)
        Me.TabPage_Vue.Controls.Add(Me.Bouton_vue)
        Me.TabPage_Vue.Controls.Add(Me.Combo_deformee)
        Me.TabPage_Vue.Controls.Add(Me.Bouton_assemblage)
        Me.TabPage_Vue.Controls.Add(Me.Combo_charge)
        Me.TabPage_Vue.Controls.Add(Me.Bouton_noeud)
        Me.TabPage_Vue.Controls.Add(Me.Button6)
        Me.TabPage_Vue.Controls.Add(Me.Bouton_local)
        Me.TabPage_Vue.Controls.Add(Me.Button5)
        Me.TabPage_Vue.Controls.Add(Me.Bouton_ancrage)
        Me.TabPage_Vue.Controls.Add(Me.Button4)
        Me.TabPage_Vue.Controls.Add(Me.Button1)
        Me.TabPage_Vue.Controls.Add(Me.Button3)
        Me.TabPage_Vue.Controls.Add(Me.Button2)
        Me.TabPage_Vue.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Vue.Name = "TabPage_Vue"
        Me.TabPage_Vue.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Vue.Size = New System.Drawing.Size(482, 87)
        Me.TabPage_Vue.TabIndex = 0
        Me.TabPage_Vue.Text = "Vue"
        Me.TabPage_Vue.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(340, 59)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(47, 9)
        Me.Label11.TabIndex = 105
        Me.Label11.Text = "Chargement"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(348, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(39, 9)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Déformée"
        '
        'TabPage_Edition
        '
        Me.TabPage_Edition.Controls.Add(Me.TabControl_Edition)
        Me.TabPage_Edition.Location = New System.Drawing.Point(4, 22)
        Me.TabPage_Edition.Name = "TabPage_Edition"
        Me.TabPage_Edition.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Edition.Size = New System.Drawing.Size(482, 87)
        Me.TabPage_Edition.TabIndex = 1
        Me.TabPage_Edition.Text = "Edition"
        Me.TabPage_Edition.UseVisualStyleBackColor = True
        '
        'TabControl_Edition
        '
        Me.TabControl_Edition.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl_Edition.Controls.Add(Me.TabPage_Plan)
        Me.TabControl_Edition.Controls.Add(Me.TabPage_Noeuds)
        Me.TabControl_Edition.Controls.Add(Me.TabPage_Barres)
        Me.TabControl_Edition.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl_Edition.Location = New System.Drawing.Point(3, 3)
        Me.TabControl_Edition.Name = "TabControl_Edition"
        Me.TabControl_Edition.SelectedIndex = 0
        Me.TabControl_Edition.Size = New System.Drawing.Size(476, 81)
        Me.TabControl_Edition.TabIndex = 4
        '
        'TabPage_Plan
        '
        Me.TabPage_Plan.Controls.Add(Me.GroupBox3)
        Me.TabPage_Plan.Controls.Add(Me.GroupBox2)
        Me.TabPage_Plan.Controls.Add(Me.GroupBox1)
        Me.TabPage_Plan.Controls.Add(Me.GroupBox_Alignement)
        Me.TabPage_Plan.Location = New System.Drawing.Point(4, 25)
        Me.TabPage_Plan.Name = "TabPage_Plan"
        Me.TabPage_Plan.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Plan.Size = New System.Drawing.Size(468, 52)
        Me.TabPage_Plan.TabIndex = 0
        Me.TabPage_Plan.Text = "Plan"
        Me.TabPage_Plan.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBox3.Controls.Add(Me.ComboBox_Taille_Case)
        Me.GroupBox3.Location = New System.Drawing.Point(354, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(113, 46)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Grille"
        '
        'ComboBox_Taille_Case
        '
        Me.ComboBox_Taille_Case.FormattingEnabled = True
        Me.ComboBox_Taille_Case.Items.AddRange(New Object() {"10", "20", "30", "40", "50", "100", "150", "200", "250", "300", "350", "400", "450", "500"})
        Me.ComboBox_Taille_Case.Location = New System.Drawing.Point(6, 14)
        Me.ComboBox_Taille_Case.Name = "ComboBox_Taille_Case"
        Me.ComboBox_Taille_Case.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ComboBox_Taille_Case.Size = New System.Drawing.Size(101, 21)
        Me.ComboBox_Taille_Case.TabIndex = 0
        Me.ComboBox_Taille_Case.Text = "50"
        '
        'GroupBox2
        '
        Me.GroupBox2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBox2.Controls.Add(Me.Button10)
        Me.GroupBox2.Controls.Add(Me.Label_Plan_Hauteur)
        Me.GroupBox2.Controls.Add(Me.Button9)
        Me.GroupBox2.Location = New System.Drawing.Point(210, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(139, 46)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Hauteur"
        '
        'Button10
        '
        Me.Button10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.Location = New System.Drawing.Point(112, 14)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(20, 23)
        Me.Button10.TabIndex = 2
        Me.Button10.Text = "+"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Label_Plan_Hauteur
        '
        Me.Label_Plan_Hauteur.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_Plan_Hauteur.Location = New System.Drawing.Point(32, 14)
        Me.Label_Plan_Hauteur.Name = "Label_Plan_Hauteur"
        Me.Label_Plan_Hauteur.Size = New System.Drawing.Size(74, 22)
        Me.Label_Plan_Hauteur.TabIndex = 1
        Me.Label_Plan_Hauteur.Text = "9999999"
        Me.Label_Plan_Hauteur.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button9
        '
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(6, 14)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(20, 23)
        Me.Button9.TabIndex = 0
        Me.Button9.Text = "-"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBox1.Controls.Add(Me.Button8)
        Me.GroupBox1.Controls.Add(Me.Button7)
        Me.GroupBox1.Location = New System.Drawing.Point(102, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(102, 46)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Pivot"
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(59, 14)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(37, 23)
        Me.Button8.TabIndex = 2
        Me.Button8.Text = "Zero"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(6, 14)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(47, 23)
        Me.Button7.TabIndex = 1
        Me.Button7.Text = "Noeud"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'GroupBox_Alignement
        '
        Me.GroupBox_Alignement.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBox_Alignement.Controls.Add(Me.CheckBox_Plan_X)
        Me.GroupBox_Alignement.Controls.Add(Me.CheckBox_Plan_Y)
        Me.GroupBox_Alignement.Controls.Add(Me.CheckBox_Plan_Z)
        Me.GroupBox_Alignement.Location = New System.Drawing.Point(0, 6)
        Me.GroupBox_Alignement.Name = "GroupBox_Alignement"
        Me.GroupBox_Alignement.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox_Alignement.Size = New System.Drawing.Size(96, 46)
        Me.GroupBox_Alignement.TabIndex = 0
        Me.GroupBox_Alignement.TabStop = False
        Me.GroupBox_Alignement.Text = "Alignement"
        '
        'CheckBox_Plan_X
        '
        Me.CheckBox_Plan_X.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox_Plan_X.AutoSize = True
        Me.CheckBox_Plan_X.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox_Plan_X.Location = New System.Drawing.Point(6, 13)
        Me.CheckBox_Plan_X.Name = "CheckBox_Plan_X"
        Me.CheckBox_Plan_X.Size = New System.Drawing.Size(24, 23)
        Me.CheckBox_Plan_X.TabIndex = 5
        Me.CheckBox_Plan_X.Text = "X"
        Me.CheckBox_Plan_X.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox_Plan_X.UseVisualStyleBackColor = True
        '
        'CheckBox_Plan_Y
        '
        Me.CheckBox_Plan_Y.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox_Plan_Y.AutoSize = True
        Me.CheckBox_Plan_Y.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox_Plan_Y.Location = New System.Drawing.Point(36, 13)
        Me.CheckBox_Plan_Y.Name = "CheckBox_Plan_Y"
        Me.CheckBox_Plan_Y.Size = New System.Drawing.Size(24, 23)
        Me.CheckBox_Plan_Y.TabIndex = 4
        Me.CheckBox_Plan_Y.Text = "Y"
        Me.CheckBox_Plan_Y.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox_Plan_Y.UseVisualStyleBackColor = True
        '
        'CheckBox_Plan_Z
        '
        Me.CheckBox_Plan_Z.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox_Plan_Z.AutoSize = True
        Me.CheckBox_Plan_Z.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox_Plan_Z.Checked = True
        Me.CheckBox_Plan_Z.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox_Plan_Z.Location = New System.Drawing.Point(66, 13)
        Me.CheckBox_Plan_Z.Name = "CheckBox_Plan_Z"
        Me.CheckBox_Plan_Z.Size = New System.Drawing.Size(24, 23)
        Me.CheckBox_Plan_Z.TabIndex = 3
        Me.CheckBox_Plan_Z.Text = "Z"
        Me.CheckBox_Plan_Z.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox_Plan_Z.UseVisualStyleBackColor = True
        '
        'TabPage_Noeuds
        '
        Me.TabPage_Noeuds.Controls.Add(Me.Button_Nettoyer_Noeuds)
        Me.TabPage_Noeuds.Controls.Add(Me.Panel_Noeud_Bouton_droite)
        Me.TabPage_Noeuds.Controls.Add(Me.CheckBox_Deplacer_Noeud)
        Me.TabPage_Noeuds.Controls.Add(Me.CheckBox_Ajouter_Noeud)
        Me.TabPage_Noeuds.Controls.Add(Me.Button_Supprimer_Noeud)
        Me.TabPage_Noeuds.Location = New System.Drawing.Point(4, 25)
        Me.TabPage_Noeuds.Name = "TabPage_Noeuds"
        Me.TabPage_Noeuds.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Noeuds.Size = New System.Drawing.Size(468, 52)
        Me.TabPage_Noeuds.TabIndex = 1
        Me.TabPage_Noeuds.Text = "Noeuds"
        Me.TabPage_Noeuds.UseVisualStyleBackColor = True
        '
        'Button_Nettoyer_Noeuds
        '
        Me.Button_Nettoyer_Noeuds.Location = New System.Drawing.Point(200, 14)
        Me.Button_Nettoyer_Noeuds.Name = "Button_Nettoyer_Noeuds"
        Me.Button_Nettoyer_Noeuds.Size = New System.Drawing.Size(58, 23)
        Me.Button_Nettoyer_Noeuds.TabIndex = 5
        Me.Button_Nettoyer_Noeuds.Text = "Nettoyer"
        Me.Button_Nettoyer_Noeuds.UseVisualStyleBackColor = True
        '
        'Panel_Noeud_Bouton_droite
        '
        Me.Panel_Noeud_Bouton_droite.Controls.Add(Me.GroupBox_Coordonnee)
        Me.Panel_Noeud_Bouton_droite.Location = New System.Drawing.Point(255, 0)
        Me.Panel_Noeud_Bouton_droite.Name = "Panel_Noeud_Bouton_droite"
        Me.Panel_Noeud_Bouton_droite.Size = New System.Drawing.Size(213, 51)
        Me.Panel_Noeud_Bouton_droite.TabIndex = 4
        '
        'GroupBox_Coordonnee
        '
        Me.GroupBox_Coordonnee.Controls.Add(Me.Label_Coordonnee)
        Me.GroupBox_Coordonnee.Location = New System.Drawing.Point(3, 0)
        Me.GroupBox_Coordonnee.Name = "GroupBox_Coordonnee"
        Me.GroupBox_Coordonnee.Size = New System.Drawing.Size(209, 48)
        Me.GroupBox_Coordonnee.TabIndex = 0
        Me.GroupBox_Coordonnee.TabStop = False
        Me.GroupBox_Coordonnee.Text = "Coordonnées"
        Me.GroupBox_Coordonnee.Visible = False
        '
        'Label_Coordonnee
        '
        Me.Label_Coordonnee.Location = New System.Drawing.Point(6, 24)
        Me.Label_Coordonnee.Name = "Label_Coordonnee"
        Me.Label_Coordonnee.Size = New System.Drawing.Size(197, 21)
        Me.Label_Coordonnee.TabIndex = 0
        Me.Label_Coordonnee.Text = "X: 9999999 Y: 9999999 Z: 9999999"
        Me.Label_Coordonnee.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox_Deplacer_Noeud
        '
        Me.CheckBox_Deplacer_Noeud.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox_Deplacer_Noeud.AutoSize = True
        Me.CheckBox_Deplacer_Noeud.Location = New System.Drawing.Point(62, 14)
        Me.CheckBox_Deplacer_Noeud.Name = "CheckBox_Deplacer_Noeud"
        Me.CheckBox_Deplacer_Noeud.Size = New System.Drawing.Size(60, 23)
        Me.CheckBox_Deplacer_Noeud.TabIndex = 3
        Me.CheckBox_Deplacer_Noeud.Text = "Déplacer"
        Me.CheckBox_Deplacer_Noeud.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox_Deplacer_Noeud.UseVisualStyleBackColor = True
        '
        'CheckBox_Ajouter_Noeud
        '
        Me.CheckBox_Ajouter_Noeud.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox_Ajouter_Noeud.AutoSize = True
        Me.CheckBox_Ajouter_Noeud.Location = New System.Drawing.Point(6, 14)
        Me.CheckBox_Ajouter_Noeud.Name = "CheckBox_Ajouter_Noeud"
        Me.CheckBox_Ajouter_Noeud.Size = New System.Drawing.Size(50, 23)
        Me.CheckBox_Ajouter_Noeud.TabIndex = 2
        Me.CheckBox_Ajouter_Noeud.Text = "Ajouter"
        Me.CheckBox_Ajouter_Noeud.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox_Ajouter_Noeud.UseVisualStyleBackColor = True
        '
        'Button_Supprimer_Noeud
        '
        Me.Button_Supprimer_Noeud.Location = New System.Drawing.Point(128, 14)
        Me.Button_Supprimer_Noeud.Name = "Button_Supprimer_Noeud"
        Me.Button_Supprimer_Noeud.Size = New System.Drawing.Size(66, 23)
        Me.Button_Supprimer_Noeud.TabIndex = 1
        Me.Button_Supprimer_Noeud.Text = "Supprimer"
        Me.Button_Supprimer_Noeud.UseVisualStyleBackColor = True
        '
        'TabPage_Barres
        '
        Me.TabPage_Barres.Controls.Add(Me.CheckBox_Dupliquer_Barre)
        Me.TabPage_Barres.Controls.Add(Me.CheckBox_Deplacer_Barre)
        Me.TabPage_Barres.Controls.Add(Me.Button_Supprimer_Barre)
        Me.TabPage_Barres.Controls.Add(Me.CheckBox_Lier_Noeuds)
        Me.TabPage_Barres.Location = New System.Drawing.Point(4, 25)
        Me.TabPage_Barres.Name = "TabPage_Barres"
        Me.TabPage_Barres.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage_Barres.Size = New System.Drawing.Size(468, 52)
        Me.TabPage_Barres.TabIndex = 2
        Me.TabPage_Barres.Text = "Barres"
        Me.TabPage_Barres.UseVisualStyleBackColor = True
        '
        'CheckBox_Dupliquer_Barre
        '
        Me.CheckBox_Dupliquer_Barre.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox_Dupliquer_Barre.AutoSize = True
        Me.CheckBox_Dupliquer_Barre.Location = New System.Drawing.Point(128, 14)
        Me.CheckBox_Dupliquer_Barre.Name = "CheckBox_Dupliquer_Barre"
        Me.CheckBox_Dupliquer_Barre.Size = New System.Drawing.Size(62, 23)
        Me.CheckBox_Dupliquer_Barre.TabIndex = 5
        Me.CheckBox_Dupliquer_Barre.Text = "Dupliquer"
        Me.CheckBox_Dupliquer_Barre.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox_Dupliquer_Barre.UseVisualStyleBackColor = True
        '
        'CheckBox_Deplacer_Barre
        '
        Me.CheckBox_Deplacer_Barre.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox_Deplacer_Barre.AutoSize = True
        Me.CheckBox_Deplacer_Barre.Location = New System.Drawing.Point(62, 14)
        Me.CheckBox_Deplacer_Barre.Name = "CheckBox_Deplacer_Barre"
        Me.CheckBox_Deplacer_Barre.Size = New System.Drawing.Size(60, 23)
        Me.CheckBox_Deplacer_Barre.TabIndex = 4
        Me.CheckBox_Deplacer_Barre.Text = "Déplacer"
        Me.CheckBox_Deplacer_Barre.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox_Deplacer_Barre.UseVisualStyleBackColor = True
        '
        'Button_Supprimer_Barre
        '
        Me.Button_Supprimer_Barre.Location = New System.Drawing.Point(196, 14)
        Me.Button_Supprimer_Barre.Name = "Button_Supprimer_Barre"
        Me.Button_Supprimer_Barre.Size = New System.Drawing.Size(66, 23)
        Me.Button_Supprimer_Barre.TabIndex = 2
        Me.Button_Supprimer_Barre.Text = "Supprimer"
        Me.Button_Supprimer_Barre.UseVisualStyleBackColor = True
        '
        'CheckBox_Lier_Noeuds
        '
        Me.CheckBox_Lier_Noeuds.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox_Lier_Noeuds.AutoSize = True
        Me.CheckBox_Lier_Noeuds.Location = New System.Drawing.Point(6, 14)
        Me.CheckBox_Lier_Noeuds.Name = "CheckBox_Lier_Noeuds"
        Me.CheckBox_Lier_Noeuds.Size = New System.Drawing.Size(50, 23)
        Me.CheckBox_Lier_Noeuds.TabIndex = 0
        Me.CheckBox_Lier_Noeuds.Text = "Ajouter"
        Me.CheckBox_Lier_Noeuds.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckBox_Lier_Noeuds.UseVisualStyleBackColor = True
        '
        'ComboBox_taille_police
        '
        Me.ComboBox_taille_police.FormattingEnabled = True
        Me.ComboBox_taille_police.Location = New System.Drawing.Point(834, 36)
        Me.ComboBox_taille_police.Name = "ComboBox_taille_police"
        Me.ComboBox_taille_police.Size = New System.Drawing.Size(56, 21)
        Me.ComboBox_taille_police.TabIndex = 20
        Me.ToolTip_bouton.SetToolTip(Me.ComboBox_taille_police, "Taille de la police d'écriture")
        Me.ComboBox_taille_police.Visible = False
        '
        'ComboBox_vitesse_translation
        '
        Me.ComboBox_vitesse_translation.FormattingEnabled = True
        Me.ComboBox_vitesse_translation.Location = New System.Drawing.Point(772, 10)
        Me.ComboBox_vitesse_translation.Name = "ComboBox_vitesse_translation"
        Me.ComboBox_vitesse_translation.Size = New System.Drawing.Size(56, 21)
        Me.ComboBox_vitesse_translation.TabIndex = 19
        Me.ToolTip_bouton.SetToolTip(Me.ComboBox_vitesse_translation, "Vitesse de translation")
        Me.ComboBox_vitesse_translation.Visible = False
        '
        'ToolTip_bouton
        '
        Me.ToolTip_bouton.AutomaticDelay = 0
        Me.ToolTip_bouton.IsBalloon = True
        Me.ToolTip_bouton.ShowAlways = True
        Me.ToolTip_bouton.UseAnimation = False
        Me.ToolTip_bouton.UseFading = False
        '
        'Timer_Boucle
        '
        Me.Timer_Boucle.Interval = 1
        '
        'Bouton_jumelle
        '
        Me.Bouton_jumelle.AccessibleDescription = ""
        Me.Bouton_jumelle.BackgroundImage = My.Resources.Resources.jumelle
        Me.Bouton_jumelle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Bouton_jumelle.Location = New System.Drawing.Point(287, 8)
        Me.Bouton_jumelle.Name = "Bouton_jumelle"
        Me.Bouton_jumelle.Size = New System.Drawing.Size(32, 32)
        Me.Bouton_jumelle.TabIndex = 106
        Me.ToolTip_bouton.SetToolTip(Me.Bouton_jumelle, "Recherche barre")
        Me.Bouton_jumelle.UseVisualStyleBackColor = True
        '
        'Bouton_relachement
        '
        Me.Bouton_relachement.AccessibleDescription = ""
        Me.Bouton_relachement.BackgroundImage = My.Resources.Resources.relachements_o
        Me.Bouton_relachement.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Bouton_relachement.Location = New System.Drawing.Point(249, 8)
        Me.Bouton_relachement.Name = "Bouton_relachement"
        Me.Bouton_relachement.Size = New System.Drawing.Size(32, 32)
        Me.Bouton_relachement.TabIndex = 104
        Me.ToolTip_bouton.SetToolTip(Me.Bouton_relachement, "Relâchement")
        Me.Bouton_relachement.UseVisualStyleBackColor = True
        '
        'Bouton_3D
        '
        Me.Bouton_3D.BackgroundImage = My.Resources.Resources._3d_o
        Me.Bouton_3D.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Bouton_3D.Location = New System.Drawing.Point(6, 8)
        Me.Bouton_3D.Name = "Bouton_3D"
        Me.Bouton_3D.Size = New System.Drawing.Size(32, 32)
        Me.Bouton_3D.TabIndex = 2
        Me.ToolTip_bouton.SetToolTip(Me.Bouton_3D, "Vue 3D / Filaire")
        Me.Bouton_3D.UseVisualStyleBackColor = True
        '
        'Bouton_screenshot
        '
        Me.Bouton_screenshot.BackgroundImage = My.Resources.Resources.screenshot_o
        Me.Bouton_screenshot.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Bouton_screenshot.Location = New System.Drawing.Point(40, 8)
        Me.Bouton_screenshot.Name = "Bouton_screenshot"
        Me.Bouton_screenshot.Size = New System.Drawing.Size(32, 32)
        Me.Bouton_screenshot.TabIndex = 15
        Me.ToolTip_bouton.SetToolTip(Me.Bouton_screenshot, "Capture d'image")
        Me.Bouton_screenshot.UseVisualStyleBackColor = True
        '
        'Bouton_barre
        '
        Me.Bouton_barre.BackgroundImage = My.Resources.Resources.barres_o
        Me.Bouton_barre.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Bouton_barre.Location = New System.Drawing.Point(74, 8)
        Me.Bouton_barre.Name = "Bouton_barre"
        Me.Bouton_barre.Size = New System.Drawing.Size(32, 32)
        Me.Bouton_barre.TabIndex = 1
        Me.ToolTip_bouton.SetToolTip(Me.Bouton_barre, "Barre")
        Me.Bouton_barre.UseVisualStyleBackColor = True
        '
        'Bouton_Aide
        '
        Me.Bouton_Aide.AccessibleDescription = ""
        Me.Bouton_Aide.BackgroundImage = My.Resources.Resources.aide2
        Me.Bouton_Aide.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Bouton_Aide.Location = New System.Drawing.Point(287, 45)
        Me.Bouton_Aide.Name = "Bouton_Aide"
        Me.Bouton_Aide.Size = New System.Drawing.Size(32, 32)
        Me.Bouton_Aide.TabIndex = 103
        Me.ToolTip_bouton.SetToolTip(Me.Bouton_Aide, "Aide")
        Me.Bouton_Aide.UseVisualStyleBackColor = True
        '
        'Bouton_vue
        '
        Me.Bouton_vue.BackgroundImage = CType(resources.GetObject("Bouton_vue.BackgroundImage"), System.Drawing.Image)
        Me.Bouton_vue.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Bouton_vue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Bouton_vue.ForeColor = System.Drawing.Color.Black
        Me.Bouton_vue.Location = New System.Drawing.Point(6, 47)
        Me.Bouton_vue.Name = "Bouton_vue"
        Me.Bouton_vue.Size = New System.Drawing.Size(32, 32)
        Me.Bouton_vue.TabIndex = 5
        Me.Bouton_vue.Text = "Av"
        Me.Bouton_vue.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip_bouton.SetToolTip(Me.Bouton_vue, "Vue avant")
        Me.Bouton_vue.UseVisualStyleBackColor = True
        '
        'Bouton_assemblage
        '
        Me.Bouton_assemblage.AccessibleDescription = ""
        Me.Bouton_assemblage.BackgroundImage = My.Resources.Resources.assemblages_o
        Me.Bouton_assemblage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Bouton_assemblage.Location = New System.Drawing.Point(213, 8)
        Me.Bouton_assemblage.Name = "Bouton_assemblage"
        Me.Bouton_assemblage.Size = New System.Drawing.Size(32, 32)
        Me.Bouton_assemblage.TabIndex = 27
        Me.ToolTip_bouton.SetToolTip(Me.Bouton_assemblage, "Assemblage")
        Me.Bouton_assemblage.UseVisualStyleBackColor = True
        '
        'Bouton_noeud
        '
        Me.Bouton_noeud.BackgroundImage = My.Resources.Resources.noeuds_o
        Me.Bouton_noeud.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Bouton_noeud.Location = New System.Drawing.Point(108, 8)
        Me.Bouton_noeud.Name = "Bouton_noeud"
        Me.Bouton_noeud.Size = New System.Drawing.Size(32, 32)
        Me.Bouton_noeud.TabIndex = 0
        Me.ToolTip_bouton.SetToolTip(Me.Bouton_noeud, "Noeud")
        Me.Bouton_noeud.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.BackgroundImage = My.Resources.Resources.vue_init_o
        Me.Button6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button6.ForeColor = System.Drawing.Color.Black
        Me.Button6.Location = New System.Drawing.Point(142, 47)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(32, 32)
        Me.Button6.TabIndex = 26
        Me.Button6.Text = "Iso"
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip_bouton.SetToolTip(Me.Button6, "Vue isometrique")
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Bouton_local
        '
        Me.Bouton_local.BackgroundImage = My.Resources.Resources.rep_local_o
        Me.Bouton_local.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Bouton_local.Location = New System.Drawing.Point(142, 8)
        Me.Bouton_local.Name = "Bouton_local"
        Me.Bouton_local.Size = New System.Drawing.Size(32, 32)
        Me.Bouton_local.TabIndex = 3
        Me.ToolTip_bouton.SetToolTip(Me.Bouton_local, "Repère local")
        Me.Bouton_local.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.BackgroundImage = My.Resources.Resources.vue_init_o
        Me.Button5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button5.ForeColor = System.Drawing.Color.Black
        Me.Button5.Location = New System.Drawing.Point(213, 47)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(32, 32)
        Me.Button5.TabIndex = 25
        Me.Button5.Text = "Ba"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip_bouton.SetToolTip(Me.Button5, "Vue dessous")
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Bouton_ancrage
        '
        Me.Bouton_ancrage.AccessibleDescription = ""
        Me.Bouton_ancrage.BackgroundImage = My.Resources.Resources.ancrage_o
        Me.Bouton_ancrage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Bouton_ancrage.Location = New System.Drawing.Point(177, 8)
        Me.Bouton_ancrage.Name = "Bouton_ancrage"
        Me.Bouton_ancrage.Size = New System.Drawing.Size(32, 32)
        Me.Bouton_ancrage.TabIndex = 4
        Me.ToolTip_bouton.SetToolTip(Me.Bouton_ancrage, "Ancrage")
        Me.Bouton_ancrage.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.BackgroundImage = My.Resources.Resources.vue_init_o
        Me.Button4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button4.ForeColor = System.Drawing.Color.Black
        Me.Button4.Location = New System.Drawing.Point(177, 47)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(32, 32)
        Me.Button4.TabIndex = 24
        Me.Button4.Text = "Ha"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip_bouton.SetToolTip(Me.Button4, "Vue dessus")
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.BackgroundImage = My.Resources.Resources.vue_init_o
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(40, 47)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(32, 32)
        Me.Button1.TabIndex = 21
        Me.Button1.Text = "Ar"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip_bouton.SetToolTip(Me.Button1, "Vue arrière")
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.BackgroundImage = My.Resources.Resources.vue_init_o
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button3.ForeColor = System.Drawing.Color.Black
        Me.Button3.Location = New System.Drawing.Point(108, 47)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(32, 32)
        Me.Button3.TabIndex = 23
        Me.Button3.Text = "Dr"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip_bouton.SetToolTip(Me.Button3, "Vue droite")
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.BackgroundImage = My.Resources.Resources.vue_init_o
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Button2.ForeColor = System.Drawing.Color.Black
        Me.Button2.Location = New System.Drawing.Point(74, 47)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(32, 32)
        Me.Button2.TabIndex = 22
        Me.Button2.Text = "Ga"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolTip_bouton.SetToolTip(Me.Button2, "Vue gauche")
        Me.Button2.UseVisualStyleBackColor = True
        '
        'PictureBox_Render
        '
        Me.PictureBox_Render.BackColor = System.Drawing.Color.White
        Me.PictureBox_Render.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox_Render.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox_Render.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox_Render.Name = "PictureBox_Render"
        Me.PictureBox_Render.Size = New System.Drawing.Size(490, 463)
        Me.PictureBox_Render.TabIndex = 0
        Me.PictureBox_Render.TabStop = False
        '
        'Graphique
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(494, 588)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Graphique"
        Me.Text = "Vue 3D"
        Me.SplitContainer.Panel1.ResumeLayout(False)
        Me.SplitContainer.Panel1.PerformLayout()
        Me.SplitContainer.Panel2.ResumeLayout(False)
        Me.SplitContainer.ResumeLayout(False)
        Me.TabControl_Menu.ResumeLayout(False)
        Me.TabPage_Vue.ResumeLayout(False)
        Me.TabPage_Vue.PerformLayout()
        Me.TabPage_Edition.ResumeLayout(False)
        Me.TabControl_Edition.ResumeLayout(False)
        Me.TabPage_Plan.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox_Alignement.ResumeLayout(False)
        Me.GroupBox_Alignement.PerformLayout()
        Me.TabPage_Noeuds.ResumeLayout(False)
        Me.TabPage_Noeuds.PerformLayout()
        Me.Panel_Noeud_Bouton_droite.ResumeLayout(False)
        Me.GroupBox_Coordonnee.ResumeLayout(False)
        Me.TabPage_Barres.ResumeLayout(False)
        Me.TabPage_Barres.PerformLayout()
        CType(Me.PictureBox_Render, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
