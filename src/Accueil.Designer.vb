Partial Class Accueil
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Accueil))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.Nouveau = New System.Windows.Forms.ToolStripMenuItem
        Me.CharpenteEC1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Ouvrir = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.Enregistrer = New System.Windows.Forms.ToolStripMenuItem
        Me.EnregistrerSous = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.Export_note = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.Conversion = New System.Windows.Forms.ToolStripMenuItem
        Me.Repertoire_defaut = New System.Windows.Forms.ToolStripMenuItem
        Me.QuitterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VueMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.LancementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DésactiverToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PlanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NoeudsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BarresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PersonnalisationCouleursToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PoliceDécritureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem
        Me.VitesseDeTranslationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem23 = New System.Windows.Forms.ToolStripMenuItem
        Me.ZoomDéforméeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem68 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem69 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem70 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem71 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem72 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem73 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem74 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem75 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem76 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem77 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem78 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem79 = New System.Windows.Forms.ToolStripMenuItem
        Me.DiamètreDesChargementsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem24 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem25 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem26 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem27 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem28 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem29 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem30 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem31 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem32 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem33 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem34 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem35 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem36 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem81 = New System.Windows.Forms.ToolStripMenuItem
        Me.TailleDesChargementsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem58 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem59 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem60 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem61 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem62 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem63 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem64 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem65 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem66 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem67 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem82 = New System.Windows.Forms.ToolStripMenuItem
        Me.TailleDesSymbolesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem37 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem38 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem39 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem40 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem41 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem42 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem43 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem44 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem45 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem46 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem80 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem83 = New System.Windows.Forms.ToolStripMenuItem
        Me.RayonDesChevillesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem47 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem48 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem49 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem50 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem51 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem52 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem53 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem54 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem55 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem56 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem57 = New System.Windows.Forms.ToolStripMenuItem
        Me.CatalogueMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.Matériaux = New System.Windows.Forms.ToolStripMenuItem
        Me.Profilés = New System.Windows.Forms.ToolStripMenuItem
        Me.AppuisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ChevillesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CheminBaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OptionsMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.StatiqueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ModaleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RésultatsMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.CentrerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.AssemblagesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SouduresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BoulonsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.VérificationDePannesàVenirToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BoisEC5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AcierEC3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RésultatsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Déplacements = New System.Windows.Forms.ToolStripMenuItem
        Me.Efforts = New System.Windows.Forms.ToolStripMenuItem
        Me.Réactions = New System.Windows.Forms.ToolStripMenuItem
        Me.Contraintes = New System.Windows.Forms.ToolStripMenuItem
        Me.AnalyseModale = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.Aide = New System.Windows.Forms.ToolStripMenuItem
        Me.Copyright = New System.Windows.Forms.ToolStripMenuItem
        Me.CodesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.TuyauterieToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.OpenToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.HelpToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.StatusStrip = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.Label_Version = New System.Windows.Forms.Label
        Me.Qualif = New System.Windows.Forms.Button
        Me.ProgressBar_Calcul = New System.Windows.Forms.ProgressBar
        Me.Label_info_calcul = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.MenuStrip.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.VueMenu, Me.CatalogueMenu, Me.OptionsMenu, Me.RésultatsMenu, Me.ToolStripMenuItem1, Me.RésultatsToolStripMenuItem, Me.HelpMenu, Me.CodesToolStripMenuItem1})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.MdiWindowListItem = Me.RésultatsMenu
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(834, 24)
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Text = "MenuStrip"
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Nouveau, Me.CharpenteEC1, Me.Ouvrir, Me.ToolStripSeparator3, Me.Enregistrer, Me.EnregistrerSous, Me.ToolStripSeparator4, Me.Export_note, Me.ToolStripSeparator5, Me.Conversion, Me.Repertoire_defaut, Me.QuitterToolStripMenuItem})
        Me.FileMenu.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Size = New System.Drawing.Size(50, 20)
        Me.FileMenu.Text = "&Fichier"
        '
        'Nouveau
        '
        Me.Nouveau.Image = CType(resources.GetObject("Nouveau.Image"), System.Drawing.Image)
        Me.Nouveau.ImageTransparentColor = System.Drawing.Color.Black
        Me.Nouveau.Name = "Nouveau"
        Me.Nouveau.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.Nouveau.Size = New System.Drawing.Size(223, 22)
        Me.Nouveau.Text = "&Nouveau"
        '
        'CharpenteEC1
        '
        Me.CharpenteEC1.Name = "CharpenteEC1"
        Me.CharpenteEC1.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.CharpenteEC1.Size = New System.Drawing.Size(223, 22)
        Me.CharpenteEC1.Text = "Charpente Eurocode"
        Me.CharpenteEC1.ToolTipText = resources.GetString("CharpenteEC1.ToolTipText")
        '
        'Ouvrir
        '
        Me.Ouvrir.Image = CType(resources.GetObject("Ouvrir.Image"), System.Drawing.Image)
        Me.Ouvrir.ImageTransparentColor = System.Drawing.Color.Black
        Me.Ouvrir.Name = "Ouvrir"
        Me.Ouvrir.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.Ouvrir.Size = New System.Drawing.Size(223, 22)
        Me.Ouvrir.Text = "&Ouvrir"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(220, 6)
        '
        'Enregistrer
        '
        Me.Enregistrer.Image = CType(resources.GetObject("Enregistrer.Image"), System.Drawing.Image)
        Me.Enregistrer.ImageTransparentColor = System.Drawing.Color.Black
        Me.Enregistrer.Name = "Enregistrer"
        Me.Enregistrer.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.Enregistrer.Size = New System.Drawing.Size(223, 22)
        Me.Enregistrer.Text = "&Enregistrer"
        '
        'EnregistrerSous
        '
        Me.EnregistrerSous.Name = "EnregistrerSous"
        Me.EnregistrerSous.Size = New System.Drawing.Size(223, 22)
        Me.EnregistrerSous.Text = "Enregistrer &sous"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(220, 6)
        '
        'Export_note
        '
        Me.Export_note.Name = "Export_note"
        Me.Export_note.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.Export_note.Size = New System.Drawing.Size(223, 22)
        Me.Export_note.Text = "Export note"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(220, 6)
        '
        'Conversion
        '
        Me.Conversion.Name = "Conversion"
        Me.Conversion.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.Conversion.Size = New System.Drawing.Size(223, 22)
        Me.Conversion.Text = "Conversion xls-->flm"
        '
        'Repertoire_defaut
        '
        Me.Repertoire_defaut.Name = "Repertoire_defaut"
        Me.Repertoire_defaut.Size = New System.Drawing.Size(223, 22)
        Me.Repertoire_defaut.Text = "Répertoire par défaut"
        '
        'QuitterToolStripMenuItem
        '
        Me.QuitterToolStripMenuItem.Name = "QuitterToolStripMenuItem"
        Me.QuitterToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.QuitterToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.QuitterToolStripMenuItem.Text = "Quitter"
        '
        'VueMenu
        '
        Me.VueMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LancementToolStripMenuItem, Me.EditionToolStripMenuItem, Me.PersonnalisationCouleursToolStripMenuItem, Me.PoliceDécritureToolStripMenuItem, Me.VitesseDeTranslationToolStripMenuItem, Me.ZoomDéforméeToolStripMenuItem, Me.DiamètreDesChargementsToolStripMenuItem, Me.TailleDesChargementsToolStripMenuItem, Me.TailleDesSymbolesToolStripMenuItem, Me.RayonDesChevillesToolStripMenuItem})
        Me.VueMenu.Name = "VueMenu"
        Me.VueMenu.Size = New System.Drawing.Size(53, 20)
        Me.VueMenu.Text = "Vue 3D"
        '
        'LancementToolStripMenuItem
        '
        Me.LancementToolStripMenuItem.Name = "LancementToolStripMenuItem"
        Me.LancementToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.LancementToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.LancementToolStripMenuItem.Text = "Lancement directX"
        Me.LancementToolStripMenuItem.Visible = False
        '
        'EditionToolStripMenuItem
        '
        Me.EditionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DésactiverToolStripMenuItem, Me.PlanToolStripMenuItem, Me.NoeudsToolStripMenuItem, Me.BarresToolStripMenuItem})
        Me.EditionToolStripMenuItem.Name = "EditionToolStripMenuItem"
        Me.EditionToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.EditionToolStripMenuItem.Text = "Edition"
        '
        'DésactiverToolStripMenuItem
        '
        Me.DésactiverToolStripMenuItem.Checked = True
        Me.DésactiverToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DésactiverToolStripMenuItem.Name = "DésactiverToolStripMenuItem"
        Me.DésactiverToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.DésactiverToolStripMenuItem.Text = "Désactiver"
        '
        'PlanToolStripMenuItem
        '
        Me.PlanToolStripMenuItem.Name = "PlanToolStripMenuItem"
        Me.PlanToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.PlanToolStripMenuItem.Text = "Plan"
        '
        'NoeudsToolStripMenuItem
        '
        Me.NoeudsToolStripMenuItem.Name = "NoeudsToolStripMenuItem"
        Me.NoeudsToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.NoeudsToolStripMenuItem.Text = "Noeuds"
        '
        'BarresToolStripMenuItem
        '
        Me.BarresToolStripMenuItem.Name = "BarresToolStripMenuItem"
        Me.BarresToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.BarresToolStripMenuItem.Text = "Barres"
        '
        'PersonnalisationCouleursToolStripMenuItem
        '
        Me.PersonnalisationCouleursToolStripMenuItem.Name = "PersonnalisationCouleursToolStripMenuItem"
        Me.PersonnalisationCouleursToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.PersonnalisationCouleursToolStripMenuItem.Text = "Personnalisation couleurs"
        '
        'PoliceDécritureToolStripMenuItem
        '
        Me.PoliceDécritureToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5, Me.ToolStripMenuItem6, Me.ToolStripMenuItem7, Me.ToolStripMenuItem8, Me.ToolStripMenuItem9, Me.ToolStripMenuItem10, Me.ToolStripMenuItem11, Me.ToolStripMenuItem12})
        Me.PoliceDécritureToolStripMenuItem.Name = "PoliceDécritureToolStripMenuItem"
        Me.PoliceDécritureToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.PoliceDécritureToolStripMenuItem.Text = "Police d'écriture"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(97, 22)
        Me.ToolStripMenuItem3.Text = "6"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(97, 22)
        Me.ToolStripMenuItem4.Text = "8"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Checked = True
        Me.ToolStripMenuItem5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(97, 22)
        Me.ToolStripMenuItem5.Text = "10"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(97, 22)
        Me.ToolStripMenuItem6.Text = "11"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(97, 22)
        Me.ToolStripMenuItem7.Text = "12"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(97, 22)
        Me.ToolStripMenuItem8.Text = "14"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(97, 22)
        Me.ToolStripMenuItem9.Text = "16"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(97, 22)
        Me.ToolStripMenuItem10.Text = "18"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(97, 22)
        Me.ToolStripMenuItem11.Text = "20"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(97, 22)
        Me.ToolStripMenuItem12.Text = "22"
        '
        'VitesseDeTranslationToolStripMenuItem
        '
        Me.VitesseDeTranslationToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem13, Me.ToolStripMenuItem14, Me.ToolStripMenuItem15, Me.ToolStripMenuItem16, Me.ToolStripMenuItem17, Me.ToolStripMenuItem18, Me.ToolStripMenuItem19, Me.ToolStripMenuItem20, Me.ToolStripMenuItem21, Me.ToolStripMenuItem22, Me.ToolStripMenuItem23})
        Me.VitesseDeTranslationToolStripMenuItem.Name = "VitesseDeTranslationToolStripMenuItem"
        Me.VitesseDeTranslationToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.VitesseDeTranslationToolStripMenuItem.Text = "Vitesse de translation"
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripMenuItem13.Text = "50"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripMenuItem14.Text = "60"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripMenuItem15.Text = "70"
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripMenuItem16.Text = "80"
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripMenuItem17.Text = "90"
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.Checked = True
        Me.ToolStripMenuItem18.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripMenuItem18.Text = "100"
        '
        'ToolStripMenuItem19
        '
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripMenuItem19.Text = "110"
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripMenuItem20.Text = "120"
        '
        'ToolStripMenuItem21
        '
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripMenuItem21.Text = "130"
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripMenuItem22.Text = "140"
        '
        'ToolStripMenuItem23
        '
        Me.ToolStripMenuItem23.Name = "ToolStripMenuItem23"
        Me.ToolStripMenuItem23.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripMenuItem23.Text = "150"
        '
        'ZoomDéforméeToolStripMenuItem
        '
        Me.ZoomDéforméeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem68, Me.ToolStripMenuItem69, Me.ToolStripMenuItem70, Me.ToolStripMenuItem71, Me.ToolStripMenuItem72, Me.ToolStripMenuItem73, Me.ToolStripMenuItem74, Me.ToolStripMenuItem75, Me.ToolStripMenuItem76, Me.ToolStripMenuItem77, Me.ToolStripMenuItem78, Me.ToolStripMenuItem79})
        Me.ZoomDéforméeToolStripMenuItem.Name = "ZoomDéforméeToolStripMenuItem"
        Me.ZoomDéforméeToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.ZoomDéforméeToolStripMenuItem.Text = "Zoom déformée"
        '
        'ToolStripMenuItem68
        '
        Me.ToolStripMenuItem68.Checked = True
        Me.ToolStripMenuItem68.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripMenuItem68.Name = "ToolStripMenuItem68"
        Me.ToolStripMenuItem68.Size = New System.Drawing.Size(115, 22)
        Me.ToolStripMenuItem68.Text = "1"
        '
        'ToolStripMenuItem69
        '
        Me.ToolStripMenuItem69.Name = "ToolStripMenuItem69"
        Me.ToolStripMenuItem69.Size = New System.Drawing.Size(115, 22)
        Me.ToolStripMenuItem69.Text = "2"
        '
        'ToolStripMenuItem70
        '
        Me.ToolStripMenuItem70.Name = "ToolStripMenuItem70"
        Me.ToolStripMenuItem70.Size = New System.Drawing.Size(115, 22)
        Me.ToolStripMenuItem70.Text = "3"
        '
        'ToolStripMenuItem71
        '
        Me.ToolStripMenuItem71.Name = "ToolStripMenuItem71"
        Me.ToolStripMenuItem71.Size = New System.Drawing.Size(115, 22)
        Me.ToolStripMenuItem71.Text = "4"
        '
        'ToolStripMenuItem72
        '
        Me.ToolStripMenuItem72.Name = "ToolStripMenuItem72"
        Me.ToolStripMenuItem72.Size = New System.Drawing.Size(115, 22)
        Me.ToolStripMenuItem72.Text = "6"
        '
        'ToolStripMenuItem73
        '
        Me.ToolStripMenuItem73.Name = "ToolStripMenuItem73"
        Me.ToolStripMenuItem73.Size = New System.Drawing.Size(115, 22)
        Me.ToolStripMenuItem73.Text = "8"
        '
        'ToolStripMenuItem74
        '
        Me.ToolStripMenuItem74.Name = "ToolStripMenuItem74"
        Me.ToolStripMenuItem74.Size = New System.Drawing.Size(115, 22)
        Me.ToolStripMenuItem74.Text = "10"
        '
        'ToolStripMenuItem75
        '
        Me.ToolStripMenuItem75.Name = "ToolStripMenuItem75"
        Me.ToolStripMenuItem75.Size = New System.Drawing.Size(115, 22)
        Me.ToolStripMenuItem75.Text = "50"
        '
        'ToolStripMenuItem76
        '
        Me.ToolStripMenuItem76.Name = "ToolStripMenuItem76"
        Me.ToolStripMenuItem76.Size = New System.Drawing.Size(115, 22)
        Me.ToolStripMenuItem76.Text = "100"
        '
        'ToolStripMenuItem77
        '
        Me.ToolStripMenuItem77.Name = "ToolStripMenuItem77"
        Me.ToolStripMenuItem77.Size = New System.Drawing.Size(115, 22)
        Me.ToolStripMenuItem77.Text = "500"
        '
        'ToolStripMenuItem78
        '
        Me.ToolStripMenuItem78.Name = "ToolStripMenuItem78"
        Me.ToolStripMenuItem78.Size = New System.Drawing.Size(115, 22)
        Me.ToolStripMenuItem78.Text = "1000"
        '
        'ToolStripMenuItem79
        '
        Me.ToolStripMenuItem79.Name = "ToolStripMenuItem79"
        Me.ToolStripMenuItem79.Size = New System.Drawing.Size(115, 22)
        Me.ToolStripMenuItem79.Text = "10000"
        '
        'DiamètreDesChargementsToolStripMenuItem
        '
        Me.DiamètreDesChargementsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem24, Me.ToolStripMenuItem25, Me.ToolStripMenuItem26, Me.ToolStripMenuItem27, Me.ToolStripMenuItem28, Me.ToolStripMenuItem29, Me.ToolStripMenuItem30, Me.ToolStripMenuItem31, Me.ToolStripMenuItem32, Me.ToolStripMenuItem33, Me.ToolStripMenuItem34, Me.ToolStripMenuItem35, Me.ToolStripMenuItem36, Me.ToolStripMenuItem81})
        Me.DiamètreDesChargementsToolStripMenuItem.Name = "DiamètreDesChargementsToolStripMenuItem"
        Me.DiamètreDesChargementsToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.DiamètreDesChargementsToolStripMenuItem.Text = "Diamètre des chargements"
        '
        'ToolStripMenuItem24
        '
        Me.ToolStripMenuItem24.Name = "ToolStripMenuItem24"
        Me.ToolStripMenuItem24.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripMenuItem24.Text = "1"
        '
        'ToolStripMenuItem25
        '
        Me.ToolStripMenuItem25.Name = "ToolStripMenuItem25"
        Me.ToolStripMenuItem25.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripMenuItem25.Text = "2"
        '
        'ToolStripMenuItem26
        '
        Me.ToolStripMenuItem26.Name = "ToolStripMenuItem26"
        Me.ToolStripMenuItem26.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripMenuItem26.Text = "3"
        '
        'ToolStripMenuItem27
        '
        Me.ToolStripMenuItem27.Name = "ToolStripMenuItem27"
        Me.ToolStripMenuItem27.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripMenuItem27.Text = "5"
        '
        'ToolStripMenuItem28
        '
        Me.ToolStripMenuItem28.Name = "ToolStripMenuItem28"
        Me.ToolStripMenuItem28.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripMenuItem28.Text = "7"
        '
        'ToolStripMenuItem29
        '
        Me.ToolStripMenuItem29.Name = "ToolStripMenuItem29"
        Me.ToolStripMenuItem29.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripMenuItem29.Text = "9"
        '
        'ToolStripMenuItem30
        '
        Me.ToolStripMenuItem30.Name = "ToolStripMenuItem30"
        Me.ToolStripMenuItem30.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripMenuItem30.Text = "11"
        '
        'ToolStripMenuItem31
        '
        Me.ToolStripMenuItem31.Name = "ToolStripMenuItem31"
        Me.ToolStripMenuItem31.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripMenuItem31.Text = "13"
        '
        'ToolStripMenuItem32
        '
        Me.ToolStripMenuItem32.Checked = True
        Me.ToolStripMenuItem32.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripMenuItem32.Name = "ToolStripMenuItem32"
        Me.ToolStripMenuItem32.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripMenuItem32.Text = "15"
        '
        'ToolStripMenuItem33
        '
        Me.ToolStripMenuItem33.Name = "ToolStripMenuItem33"
        Me.ToolStripMenuItem33.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripMenuItem33.Text = "20"
        '
        'ToolStripMenuItem34
        '
        Me.ToolStripMenuItem34.Name = "ToolStripMenuItem34"
        Me.ToolStripMenuItem34.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripMenuItem34.Text = "30"
        '
        'ToolStripMenuItem35
        '
        Me.ToolStripMenuItem35.Name = "ToolStripMenuItem35"
        Me.ToolStripMenuItem35.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripMenuItem35.Text = "40"
        '
        'ToolStripMenuItem36
        '
        Me.ToolStripMenuItem36.Name = "ToolStripMenuItem36"
        Me.ToolStripMenuItem36.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripMenuItem36.Text = "50"
        '
        'ToolStripMenuItem81
        '
        Me.ToolStripMenuItem81.Name = "ToolStripMenuItem81"
        Me.ToolStripMenuItem81.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripMenuItem81.Text = "100"
        '
        'TailleDesChargementsToolStripMenuItem
        '
        Me.TailleDesChargementsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem58, Me.ToolStripMenuItem59, Me.ToolStripMenuItem60, Me.ToolStripMenuItem61, Me.ToolStripMenuItem62, Me.ToolStripMenuItem63, Me.ToolStripMenuItem64, Me.ToolStripMenuItem65, Me.ToolStripMenuItem66, Me.ToolStripMenuItem67, Me.ToolStripMenuItem82})
        Me.TailleDesChargementsToolStripMenuItem.Name = "TailleDesChargementsToolStripMenuItem"
        Me.TailleDesChargementsToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.TailleDesChargementsToolStripMenuItem.Text = "Taille des chargements"
        '
        'ToolStripMenuItem58
        '
        Me.ToolStripMenuItem58.Name = "ToolStripMenuItem58"
        Me.ToolStripMenuItem58.Size = New System.Drawing.Size(109, 22)
        Me.ToolStripMenuItem58.Text = "50"
        '
        'ToolStripMenuItem59
        '
        Me.ToolStripMenuItem59.Name = "ToolStripMenuItem59"
        Me.ToolStripMenuItem59.Size = New System.Drawing.Size(109, 22)
        Me.ToolStripMenuItem59.Text = "100"
        '
        'ToolStripMenuItem60
        '
        Me.ToolStripMenuItem60.Name = "ToolStripMenuItem60"
        Me.ToolStripMenuItem60.Size = New System.Drawing.Size(109, 22)
        Me.ToolStripMenuItem60.Text = "150"
        '
        'ToolStripMenuItem61
        '
        Me.ToolStripMenuItem61.Name = "ToolStripMenuItem61"
        Me.ToolStripMenuItem61.Size = New System.Drawing.Size(109, 22)
        Me.ToolStripMenuItem61.Text = "200"
        '
        'ToolStripMenuItem62
        '
        Me.ToolStripMenuItem62.Checked = True
        Me.ToolStripMenuItem62.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripMenuItem62.Name = "ToolStripMenuItem62"
        Me.ToolStripMenuItem62.Size = New System.Drawing.Size(109, 22)
        Me.ToolStripMenuItem62.Text = "250"
        '
        'ToolStripMenuItem63
        '
        Me.ToolStripMenuItem63.Name = "ToolStripMenuItem63"
        Me.ToolStripMenuItem63.Size = New System.Drawing.Size(109, 22)
        Me.ToolStripMenuItem63.Text = "400"
        '
        'ToolStripMenuItem64
        '
        Me.ToolStripMenuItem64.Name = "ToolStripMenuItem64"
        Me.ToolStripMenuItem64.Size = New System.Drawing.Size(109, 22)
        Me.ToolStripMenuItem64.Text = "600"
        '
        'ToolStripMenuItem65
        '
        Me.ToolStripMenuItem65.Name = "ToolStripMenuItem65"
        Me.ToolStripMenuItem65.Size = New System.Drawing.Size(109, 22)
        Me.ToolStripMenuItem65.Text = "800"
        '
        'ToolStripMenuItem66
        '
        Me.ToolStripMenuItem66.Name = "ToolStripMenuItem66"
        Me.ToolStripMenuItem66.Size = New System.Drawing.Size(109, 22)
        Me.ToolStripMenuItem66.Text = "1000"
        '
        'ToolStripMenuItem67
        '
        Me.ToolStripMenuItem67.Name = "ToolStripMenuItem67"
        Me.ToolStripMenuItem67.Size = New System.Drawing.Size(109, 22)
        Me.ToolStripMenuItem67.Text = "1500"
        '
        'ToolStripMenuItem82
        '
        Me.ToolStripMenuItem82.Name = "ToolStripMenuItem82"
        Me.ToolStripMenuItem82.Size = New System.Drawing.Size(109, 22)
        Me.ToolStripMenuItem82.Text = "2000"
        '
        'TailleDesSymbolesToolStripMenuItem
        '
        Me.TailleDesSymbolesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem37, Me.ToolStripMenuItem38, Me.ToolStripMenuItem39, Me.ToolStripMenuItem40, Me.ToolStripMenuItem41, Me.ToolStripMenuItem42, Me.ToolStripMenuItem43, Me.ToolStripMenuItem44, Me.ToolStripMenuItem45, Me.ToolStripMenuItem46, Me.ToolStripMenuItem80, Me.ToolStripMenuItem83})
        Me.TailleDesSymbolesToolStripMenuItem.Name = "TailleDesSymbolesToolStripMenuItem"
        Me.TailleDesSymbolesToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.TailleDesSymbolesToolStripMenuItem.Text = "Taille des symboles"
        '
        'ToolStripMenuItem37
        '
        Me.ToolStripMenuItem37.Name = "ToolStripMenuItem37"
        Me.ToolStripMenuItem37.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripMenuItem37.Text = "10"
        '
        'ToolStripMenuItem38
        '
        Me.ToolStripMenuItem38.Name = "ToolStripMenuItem38"
        Me.ToolStripMenuItem38.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripMenuItem38.Text = "20"
        '
        'ToolStripMenuItem39
        '
        Me.ToolStripMenuItem39.Name = "ToolStripMenuItem39"
        Me.ToolStripMenuItem39.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripMenuItem39.Text = "30"
        '
        'ToolStripMenuItem40
        '
        Me.ToolStripMenuItem40.Name = "ToolStripMenuItem40"
        Me.ToolStripMenuItem40.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripMenuItem40.Text = "40"
        '
        'ToolStripMenuItem41
        '
        Me.ToolStripMenuItem41.Checked = True
        Me.ToolStripMenuItem41.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripMenuItem41.Name = "ToolStripMenuItem41"
        Me.ToolStripMenuItem41.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripMenuItem41.Text = "50"
        '
        'ToolStripMenuItem42
        '
        Me.ToolStripMenuItem42.Name = "ToolStripMenuItem42"
        Me.ToolStripMenuItem42.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripMenuItem42.Text = "60"
        '
        'ToolStripMenuItem43
        '
        Me.ToolStripMenuItem43.Name = "ToolStripMenuItem43"
        Me.ToolStripMenuItem43.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripMenuItem43.Text = "70"
        '
        'ToolStripMenuItem44
        '
        Me.ToolStripMenuItem44.Name = "ToolStripMenuItem44"
        Me.ToolStripMenuItem44.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripMenuItem44.Text = "80"
        '
        'ToolStripMenuItem45
        '
        Me.ToolStripMenuItem45.Name = "ToolStripMenuItem45"
        Me.ToolStripMenuItem45.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripMenuItem45.Text = "90"
        '
        'ToolStripMenuItem46
        '
        Me.ToolStripMenuItem46.Name = "ToolStripMenuItem46"
        Me.ToolStripMenuItem46.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripMenuItem46.Text = "100"
        '
        'ToolStripMenuItem80
        '
        Me.ToolStripMenuItem80.Name = "ToolStripMenuItem80"
        Me.ToolStripMenuItem80.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripMenuItem80.Text = "200"
        '
        'ToolStripMenuItem83
        '
        Me.ToolStripMenuItem83.Name = "ToolStripMenuItem83"
        Me.ToolStripMenuItem83.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripMenuItem83.Text = "300"
        '
        'RayonDesChevillesToolStripMenuItem
        '
        Me.RayonDesChevillesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem47, Me.ToolStripMenuItem48, Me.ToolStripMenuItem49, Me.ToolStripMenuItem50, Me.ToolStripMenuItem51, Me.ToolStripMenuItem52, Me.ToolStripMenuItem53, Me.ToolStripMenuItem54, Me.ToolStripMenuItem55, Me.ToolStripMenuItem56, Me.ToolStripMenuItem57})
        Me.RayonDesChevillesToolStripMenuItem.Name = "RayonDesChevillesToolStripMenuItem"
        Me.RayonDesChevillesToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.RayonDesChevillesToolStripMenuItem.Text = "Rayon des chevilles"
        '
        'ToolStripMenuItem47
        '
        Me.ToolStripMenuItem47.Name = "ToolStripMenuItem47"
        Me.ToolStripMenuItem47.Size = New System.Drawing.Size(97, 22)
        Me.ToolStripMenuItem47.Text = "8"
        '
        'ToolStripMenuItem48
        '
        Me.ToolStripMenuItem48.Name = "ToolStripMenuItem48"
        Me.ToolStripMenuItem48.Size = New System.Drawing.Size(97, 22)
        Me.ToolStripMenuItem48.Text = "12"
        '
        'ToolStripMenuItem49
        '
        Me.ToolStripMenuItem49.Name = "ToolStripMenuItem49"
        Me.ToolStripMenuItem49.Size = New System.Drawing.Size(97, 22)
        Me.ToolStripMenuItem49.Text = "16"
        '
        'ToolStripMenuItem50
        '
        Me.ToolStripMenuItem50.Checked = True
        Me.ToolStripMenuItem50.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripMenuItem50.Name = "ToolStripMenuItem50"
        Me.ToolStripMenuItem50.Size = New System.Drawing.Size(97, 22)
        Me.ToolStripMenuItem50.Text = "20"
        '
        'ToolStripMenuItem51
        '
        Me.ToolStripMenuItem51.Name = "ToolStripMenuItem51"
        Me.ToolStripMenuItem51.Size = New System.Drawing.Size(97, 22)
        Me.ToolStripMenuItem51.Text = "24"
        '
        'ToolStripMenuItem52
        '
        Me.ToolStripMenuItem52.Name = "ToolStripMenuItem52"
        Me.ToolStripMenuItem52.Size = New System.Drawing.Size(97, 22)
        Me.ToolStripMenuItem52.Text = "28"
        '
        'ToolStripMenuItem53
        '
        Me.ToolStripMenuItem53.Name = "ToolStripMenuItem53"
        Me.ToolStripMenuItem53.Size = New System.Drawing.Size(97, 22)
        Me.ToolStripMenuItem53.Text = "32"
        '
        'ToolStripMenuItem54
        '
        Me.ToolStripMenuItem54.Name = "ToolStripMenuItem54"
        Me.ToolStripMenuItem54.Size = New System.Drawing.Size(97, 22)
        Me.ToolStripMenuItem54.Text = "36"
        '
        'ToolStripMenuItem55
        '
        Me.ToolStripMenuItem55.Name = "ToolStripMenuItem55"
        Me.ToolStripMenuItem55.Size = New System.Drawing.Size(97, 22)
        Me.ToolStripMenuItem55.Text = "40"
        '
        'ToolStripMenuItem56
        '
        Me.ToolStripMenuItem56.Name = "ToolStripMenuItem56"
        Me.ToolStripMenuItem56.Size = New System.Drawing.Size(97, 22)
        Me.ToolStripMenuItem56.Text = "44"
        '
        'ToolStripMenuItem57
        '
        Me.ToolStripMenuItem57.Name = "ToolStripMenuItem57"
        Me.ToolStripMenuItem57.Size = New System.Drawing.Size(97, 22)
        Me.ToolStripMenuItem57.Text = "48"
        '
        'CatalogueMenu
        '
        Me.CatalogueMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Matériaux, Me.Profilés, Me.AppuisToolStripMenuItem, Me.ChevillesToolStripMenuItem, Me.CheminBaseToolStripMenuItem})
        Me.CatalogueMenu.Name = "CatalogueMenu"
        Me.CatalogueMenu.Size = New System.Drawing.Size(68, 20)
        Me.CatalogueMenu.Text = "Catalogue"
        '
        'Matériaux
        '
        Me.Matériaux.Name = "Matériaux"
        Me.Matériaux.Size = New System.Drawing.Size(146, 22)
        Me.Matériaux.Text = "Matériaux"
        '
        'Profilés
        '
        Me.Profilés.Name = "Profilés"
        Me.Profilés.Size = New System.Drawing.Size(146, 22)
        Me.Profilés.Text = "Profilés"
        '
        'AppuisToolStripMenuItem
        '
        Me.AppuisToolStripMenuItem.Name = "AppuisToolStripMenuItem"
        Me.AppuisToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.AppuisToolStripMenuItem.Text = "Appuis"
        '
        'ChevillesToolStripMenuItem
        '
        Me.ChevillesToolStripMenuItem.Name = "ChevillesToolStripMenuItem"
        Me.ChevillesToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.ChevillesToolStripMenuItem.Text = "Chevilles"
        '
        'CheminBaseToolStripMenuItem
        '
        Me.CheminBaseToolStripMenuItem.Name = "CheminBaseToolStripMenuItem"
        Me.CheminBaseToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.CheminBaseToolStripMenuItem.Text = "Chemin base"
        '
        'OptionsMenu
        '
        Me.OptionsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatiqueToolStripMenuItem, Me.ModaleToolStripMenuItem})
        Me.OptionsMenu.Name = "OptionsMenu"
        Me.OptionsMenu.Size = New System.Drawing.Size(56, 20)
        Me.OptionsMenu.Text = "Options"
        '
        'StatiqueToolStripMenuItem
        '
        Me.StatiqueToolStripMenuItem.Name = "StatiqueToolStripMenuItem"
        Me.StatiqueToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.StatiqueToolStripMenuItem.Text = "Statique"
        '
        'ModaleToolStripMenuItem
        '
        Me.ModaleToolStripMenuItem.Name = "ModaleToolStripMenuItem"
        Me.ModaleToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.ModaleToolStripMenuItem.Text = "Modale"
        '
        'RésultatsMenu
        '
        Me.RésultatsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CentrerToolStripMenuItem})
        Me.RésultatsMenu.Name = "RésultatsMenu"
        Me.RésultatsMenu.Size = New System.Drawing.Size(65, 20)
        Me.RésultatsMenu.Text = "Affichage"
        '
        'CentrerToolStripMenuItem
        '
        Me.CentrerToolStripMenuItem.Name = "CentrerToolStripMenuItem"
        Me.CentrerToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.CentrerToolStripMenuItem.Text = "Centrer"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AssemblagesToolStripMenuItem, Me.VérificationDePannesàVenirToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(46, 20)
        Me.ToolStripMenuItem1.Text = "Outils"
        '
        'AssemblagesToolStripMenuItem
        '
        Me.AssemblagesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SouduresToolStripMenuItem, Me.BoulonsToolStripMenuItem})
        Me.AssemblagesToolStripMenuItem.Name = "AssemblagesToolStripMenuItem"
        Me.AssemblagesToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.AssemblagesToolStripMenuItem.Text = "Assemblages"
        '
        'SouduresToolStripMenuItem
        '
        Me.SouduresToolStripMenuItem.Name = "SouduresToolStripMenuItem"
        Me.SouduresToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.SouduresToolStripMenuItem.Text = "Soudures"
        '
        'BoulonsToolStripMenuItem
        '
        Me.BoulonsToolStripMenuItem.Name = "BoulonsToolStripMenuItem"
        Me.BoulonsToolStripMenuItem.Size = New System.Drawing.Size(130, 22)
        Me.BoulonsToolStripMenuItem.Text = "Boulons"
        '
        'VérificationDePannesàVenirToolStripMenuItem
        '
        Me.VérificationDePannesàVenirToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BoisEC5ToolStripMenuItem, Me.AcierEC3ToolStripMenuItem})
        Me.VérificationDePannesàVenirToolStripMenuItem.Name = "VérificationDePannesàVenirToolStripMenuItem"
        Me.VérificationDePannesàVenirToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.VérificationDePannesàVenirToolStripMenuItem.Text = "Vérif de pannes acier/bois suivant EC3/5"
        '
        'BoisEC5ToolStripMenuItem
        '
        Me.BoisEC5ToolStripMenuItem.Name = "BoisEC5ToolStripMenuItem"
        Me.BoisEC5ToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.BoisEC5ToolStripMenuItem.Text = "Bois (EC5)"
        '
        'AcierEC3ToolStripMenuItem
        '
        Me.AcierEC3ToolStripMenuItem.Name = "AcierEC3ToolStripMenuItem"
        Me.AcierEC3ToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.AcierEC3ToolStripMenuItem.Text = "Acier (EC3)"
        '
        'RésultatsToolStripMenuItem
        '
        Me.RésultatsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Déplacements, Me.Efforts, Me.Réactions, Me.Contraintes, Me.AnalyseModale})
        Me.RésultatsToolStripMenuItem.Name = "RésultatsToolStripMenuItem"
        Me.RésultatsToolStripMenuItem.Size = New System.Drawing.Size(64, 20)
        Me.RésultatsToolStripMenuItem.Text = "Résultats"
        '
        'Déplacements
        '
        Me.Déplacements.Name = "Déplacements"
        Me.Déplacements.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.Déplacements.Size = New System.Drawing.Size(196, 22)
        Me.Déplacements.Text = "Déplacements"
        '
        'Efforts
        '
        Me.Efforts.Name = "Efforts"
        Me.Efforts.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.Efforts.Size = New System.Drawing.Size(196, 22)
        Me.Efforts.Text = "Efforts"
        '
        'Réactions
        '
        Me.Réactions.Name = "Réactions"
        Me.Réactions.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.Réactions.Size = New System.Drawing.Size(196, 22)
        Me.Réactions.Text = "Réactions"
        '
        'Contraintes
        '
        Me.Contraintes.Name = "Contraintes"
        Me.Contraintes.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.Contraintes.Size = New System.Drawing.Size(196, 22)
        Me.Contraintes.Text = "Contraintes"
        '
        'AnalyseModale
        '
        Me.AnalyseModale.Name = "AnalyseModale"
        Me.AnalyseModale.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.AnalyseModale.Size = New System.Drawing.Size(196, 22)
        Me.AnalyseModale.Text = "Analyse modale"
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator8, Me.Aide, Me.Copyright})
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Size = New System.Drawing.Size(40, 20)
        Me.HelpMenu.Text = "&Aide"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(167, 6)
        '
        'Aide
        '
        Me.Aide.Name = "Aide"
        Me.Aide.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F1), System.Windows.Forms.Keys)
        Me.Aide.Size = New System.Drawing.Size(170, 22)
        Me.Aide.Text = "&Contenu"
        '
        'Copyright
        '
        Me.Copyright.Name = "Copyright"
        Me.Copyright.Size = New System.Drawing.Size(170, 22)
        Me.Copyright.Text = "Copyright"
        '
        'CodesToolStripMenuItem1
        '
        Me.CodesToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TuyauterieToolStripMenuItem})
        Me.CodesToolStripMenuItem1.Name = "CodesToolStripMenuItem1"
        Me.CodesToolStripMenuItem1.Size = New System.Drawing.Size(49, 20)
        Me.CodesToolStripMenuItem1.Text = "Codes"
        '
        'TuyauterieToolStripMenuItem
        '
        Me.TuyauterieToolStripMenuItem.Name = "TuyauterieToolStripMenuItem"
        Me.TuyauterieToolStripMenuItem.Size = New System.Drawing.Size(137, 22)
        Me.TuyauterieToolStripMenuItem.Text = "Tuyauterie"
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripButton, Me.OpenToolStripButton, Me.SaveToolStripButton, Me.ToolStripSeparator1, Me.ToolStripSeparator2, Me.HelpToolStripButton})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(834, 25)
        Me.ToolStrip.TabIndex = 6
        Me.ToolStrip.Text = "ToolStrip"
        '
        'NewToolStripButton
        '
        Me.NewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewToolStripButton.Image = CType(resources.GetObject("NewToolStripButton.Image"), System.Drawing.Image)
        Me.NewToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.NewToolStripButton.Name = "NewToolStripButton"
        Me.NewToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.NewToolStripButton.Text = "Nouveau"
        '
        'OpenToolStripButton
        '
        Me.OpenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenToolStripButton.Image = CType(resources.GetObject("OpenToolStripButton.Image"), System.Drawing.Image)
        Me.OpenToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.OpenToolStripButton.Name = "OpenToolStripButton"
        Me.OpenToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.OpenToolStripButton.Text = "Ouvrir"
        '
        'SaveToolStripButton
        '
        Me.SaveToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SaveToolStripButton.Image = CType(resources.GetObject("SaveToolStripButton.Image"), System.Drawing.Image)
        Me.SaveToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        Me.SaveToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.SaveToolStripButton.Text = "Enregistrer"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'HelpToolStripButton
        '
        Me.HelpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.HelpToolStripButton.Image = CType(resources.GetObject("HelpToolStripButton.Image"), System.Drawing.Image)
        Me.HelpToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.HelpToolStripButton.Name = "HelpToolStripButton"
        Me.HelpToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.HelpToolStripButton.Text = "Aide"
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 662)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(834, 22)
        Me.StatusStrip.TabIndex = 7
        Me.StatusStrip.Text = "StatusStrip"
        '
        'ToolStripStatusLabel
        '
        Me.ToolStripStatusLabel.Name = "ToolStripStatusLabel"
        Me.ToolStripStatusLabel.Size = New System.Drawing.Size(27, 17)
        Me.ToolStripStatusLabel.Text = "État"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Label_Version
        '
        Me.Label_Version.AutoSize = True
        Me.Label_Version.BackColor = System.Drawing.Color.White
        Me.Label_Version.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_Version.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label_Version.Location = New System.Drawing.Point(722, 24)
        Me.Label_Version.Name = "Label_Version"
        Me.Label_Version.Size = New System.Drawing.Size(72, 15)
        Me.Label_Version.TabIndex = 9
        Me.Label_Version.Text = "Label version"
        Me.Label_Version.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Qualif
        '
        Me.Qualif.Location = New System.Drawing.Point(641, 1)
        Me.Qualif.Name = "Qualif"
        Me.Qualif.Size = New System.Drawing.Size(75, 23)
        Me.Qualif.TabIndex = 11
        Me.Qualif.Text = "Qualif"
        Me.Qualif.UseVisualStyleBackColor = True
        '
        'ProgressBar_Calcul
        '
        Me.ProgressBar_Calcul.Location = New System.Drawing.Point(554, 24)
        Me.ProgressBar_Calcul.Name = "ProgressBar_Calcul"
        Me.ProgressBar_Calcul.Size = New System.Drawing.Size(162, 15)
        Me.ProgressBar_Calcul.Step = 1
        Me.ProgressBar_Calcul.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar_Calcul.TabIndex = 13
        Me.ProgressBar_Calcul.Visible = False
        '
        'Label_info_calcul
        '
        Me.Label_info_calcul.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label_info_calcul.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_info_calcul.ForeColor = System.Drawing.Color.Black
        Me.Label_info_calcul.Location = New System.Drawing.Point(554, 37)
        Me.Label_info_calcul.Name = "Label_info_calcul"
        Me.Label_info_calcul.Size = New System.Drawing.Size(162, 12)
        Me.Label_info_calcul.TabIndex = 14
        Me.Label_info_calcul.Text = "Calcul du calcul texte non visible"
        Me.Label_info_calcul.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(226, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(264, 12)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Pour démarrer un nouveau calcul, cliquez sur Fichier>Nouveau."
        '
        'Accueil
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.fond
        Me.ClientSize = New System.Drawing.Size(834, 684)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label_info_calcul)
        Me.Controls.Add(Me.ProgressBar_Calcul)
        Me.Controls.Add(Me.Qualif)
        Me.Controls.Add(Me.Label_Version)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.StatusStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "Accueil"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Garsavik - Accueil"
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
