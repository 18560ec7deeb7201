<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Données_définition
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Données_définition))
        Me.Lancement_calculs = New System.Windows.Forms.Button()
        Me.Fermer = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Vue = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel_bouton_droite = New System.Windows.Forms.Panel()
        Me.Combinaisons = New System.Windows.Forms.TabPage()
        Me.SplitContainer_Combinaisons = New System.Windows.Forms.SplitContainer()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Ajout_ligne_combi = New System.Windows.Forms.Button()
        Me.Suppression_colonnes_combi = New System.Windows.Forms.Button()
        Me.Rajout_colonnes_combi = New System.Windows.Forms.Button()
        Me.Tableau_combi = New System.Windows.Forms.DataGridView()
        Me.Numéro_combi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nom_combinaisons = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cas1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Coef01 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Suppression_combi = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Chargement = New System.Windows.Forms.TabPage()
        Me.SplitContainer_Chargement = New System.Windows.Forms.SplitContainer()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Ajout_ligne_chargement = New System.Windows.Forms.Button()
        Me.Tableau_charge = New System.Windows.Forms.DataGridView()
        Me.Cas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nom_chargement = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Type = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Localisation = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FXglobal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FYglobal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FZglobal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MXglobal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MYglobal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MZglobal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Suppression_charge = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Noeuds = New System.Windows.Forms.TabPage()
        Me.SplitContainer_Noeuds = New System.Windows.Forms.SplitContainer()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Ajout_ligne_noeud = New System.Windows.Forms.Button()
        Me.Tableau_noeud = New System.Windows.Forms.DataGridView()
        Me.Noeud = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.X = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Y = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Z = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Appui = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Platine = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Suppression_noeud = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.Barres = New System.Windows.Forms.TabPage()
        Me.SplitContainer_Barres = New System.Windows.Forms.SplitContainer()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Ajout_ligne_barre = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.liste_barres = New System.Windows.Forms.ListBox()
        Me.bouton_mailleur = New System.Windows.Forms.Button()
        Me.Mailleur = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Tableau_barre = New System.Windows.Forms.DataGridView()
        Me.SplitContainer_saisie = New System.Windows.Forms.SplitContainer()
        Me.Barre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Noeud1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Noeud2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Profilé = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Liaisons = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Matériau = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Angle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Assemblage = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Suppression_barre = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Panel1.SuspendLayout()
        Me.Panel_bouton_droite.SuspendLayout()
        Me.Combinaisons.SuspendLayout()
        Me.SplitContainer_Combinaisons.Panel1.SuspendLayout()
        Me.SplitContainer_Combinaisons.Panel2.SuspendLayout()
        Me.SplitContainer_Combinaisons.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.Tableau_combi, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Chargement.SuspendLayout()
        Me.SplitContainer_Chargement.Panel1.SuspendLayout()
        Me.SplitContainer_Chargement.Panel2.SuspendLayout()
        Me.SplitContainer_Chargement.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.Tableau_charge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Noeuds.SuspendLayout()
        Me.SplitContainer_Noeuds.Panel1.SuspendLayout()
        Me.SplitContainer_Noeuds.Panel2.SuspendLayout()
        Me.SplitContainer_Noeuds.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.Tableau_noeud, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.Barres.SuspendLayout()
        Me.SplitContainer_Barres.Panel1.SuspendLayout()
        Me.SplitContainer_Barres.Panel2.SuspendLayout()
        Me.SplitContainer_Barres.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.Tableau_barre, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer_saisie.Panel1.SuspendLayout()
        Me.SplitContainer_saisie.Panel2.SuspendLayout()
        Me.SplitContainer_saisie.SuspendLayout()
        Me.SuspendLayout()
        '
        'Lancement_calculs
        '
        Me.Lancement_calculs.Location = New System.Drawing.Point(124, 27)
        Me.Lancement_calculs.Name = "Lancement_calculs"
        Me.Lancement_calculs.Size = New System.Drawing.Size(107, 23)
        Me.Lancement_calculs.TabIndex = 2
        Me.Lancement_calculs.Text = "Lancement calculs"
        Me.Lancement_calculs.UseVisualStyleBackColor = True
        '
        'Fermer
        '
        Me.Fermer.Location = New System.Drawing.Point(3, 1)
        Me.Fermer.Name = "Fermer"
        Me.Fermer.Size = New System.Drawing.Size(75, 23)
        Me.Fermer.TabIndex = 3
        Me.Fermer.Text = "Fermer"
        Me.Fermer.UseVisualStyleBackColor = True
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(128, 5)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(100, 17)
        Me.CheckBox1.TabIndex = 4
        Me.CheckBox1.Text = "Analyse modale"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Vue
        '
        Me.Vue.Location = New System.Drawing.Point(5, 3)
        Me.Vue.Name = "Vue"
        Me.Vue.Size = New System.Drawing.Size(75, 23)
        Me.Vue.TabIndex = 5
        Me.Vue.Text = "Vue"
        Me.Vue.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Panel_bouton_droite)
        Me.Panel1.Controls.Add(Me.Vue)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(502, 58)
        Me.Panel1.TabIndex = 71
        '
        'Panel_bouton_droite
        '
        Me.Panel_bouton_droite.Controls.Add(Me.Fermer)
        Me.Panel_bouton_droite.Controls.Add(Me.CheckBox1)
        Me.Panel_bouton_droite.Controls.Add(Me.Lancement_calculs)
        Me.Panel_bouton_droite.Location = New System.Drawing.Point(267, 2)
        Me.Panel_bouton_droite.Name = "Panel_bouton_droite"
        Me.Panel_bouton_droite.Size = New System.Drawing.Size(235, 53)
        Me.Panel_bouton_droite.TabIndex = 6
        '
        'Combinaisons
        '
        Me.Combinaisons.Controls.Add(Me.SplitContainer_Combinaisons)
        Me.Combinaisons.Location = New System.Drawing.Point(4, 22)
        Me.Combinaisons.Name = "Combinaisons"
        Me.Combinaisons.Padding = New System.Windows.Forms.Padding(3)
        Me.Combinaisons.Size = New System.Drawing.Size(494, 432)
        Me.Combinaisons.TabIndex = 3
        Me.Combinaisons.Text = "Combinaisons"
        Me.Combinaisons.UseVisualStyleBackColor = True
        '
        'SplitContainer_Combinaisons
        '
        Me.SplitContainer_Combinaisons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer_Combinaisons.IsSplitterFixed = True
        Me.SplitContainer_Combinaisons.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer_Combinaisons.Name = "SplitContainer_Combinaisons"
        Me.SplitContainer_Combinaisons.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer_Combinaisons.Panel1
        '
        Me.SplitContainer_Combinaisons.Panel1.Controls.Add(Me.Panel5)
        '
        'SplitContainer_Combinaisons.Panel2
        '
        Me.SplitContainer_Combinaisons.Panel2.Controls.Add(Me.Tableau_combi)
        Me.SplitContainer_Combinaisons.Size = New System.Drawing.Size(488, 426)
        Me.SplitContainer_Combinaisons.SplitterDistance = 29
        Me.SplitContainer_Combinaisons.TabIndex = 5
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.Label4)
        Me.Panel5.Controls.Add(Me.Ajout_ligne_combi)
        Me.Panel5.Controls.Add(Me.Suppression_colonnes_combi)
        Me.Panel5.Controls.Add(Me.Rajout_colonnes_combi)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(488, 29)
        Me.Panel5.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(332, 2)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(156, 24)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Vous pouvez faire des combinaisons" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "" & _
            "avec les combinaisons précédentes."
        '
        'Ajout_ligne_combi
        '
        Me.Ajout_ligne_combi.Location = New System.Drawing.Point(7, 3)
        Me.Ajout_ligne_combi.Name = "Ajout_ligne_combi"
        Me.Ajout_ligne_combi.Size = New System.Drawing.Size(66, 23)
        Me.Ajout_ligne_combi.TabIndex = 3
        Me.Ajout_ligne_combi.Text = "Ajout ligne"
        Me.Ajout_ligne_combi.UseVisualStyleBackColor = True
        '
        'Suppression_colonnes_combi
        '
        Me.Suppression_colonnes_combi.Location = New System.Drawing.Point(183, 3)
        Me.Suppression_colonnes_combi.Name = "Suppression_colonnes_combi"
        Me.Suppression_colonnes_combi.Size = New System.Drawing.Size(119, 23)
        Me.Suppression_colonnes_combi.TabIndex = 2
        Me.Suppression_colonnes_combi.Text = "Suppression colonnes"
        Me.Suppression_colonnes_combi.UseVisualStyleBackColor = True
        '
        'Rajout_colonnes_combi
        '
        Me.Rajout_colonnes_combi.Location = New System.Drawing.Point(80, 3)
        Me.Rajout_colonnes_combi.Name = "Rajout_colonnes_combi"
        Me.Rajout_colonnes_combi.Size = New System.Drawing.Size(94, 23)
        Me.Rajout_colonnes_combi.TabIndex = 1
        Me.Rajout_colonnes_combi.Text = "Rajout colonnes"
        Me.Rajout_colonnes_combi.UseVisualStyleBackColor = True
        '
        'Tableau_combi
        '
        Me.Tableau_combi.AllowUserToAddRows = False
        Me.Tableau_combi.AllowUserToResizeColumns = False
        Me.Tableau_combi.AllowUserToResizeRows = False
        Me.Tableau_combi.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Tableau_combi.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Numéro_combi, Me.Nom_combinaisons, Me.Cas1, Me.Coef01, Me.Suppression_combi})
        Me.Tableau_combi.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tableau_combi.Location = New System.Drawing.Point(0, 0)
        Me.Tableau_combi.Name = "Tableau_combi"
        Me.Tableau_combi.RowHeadersVisible = False
        Me.Tableau_combi.Size = New System.Drawing.Size(488, 393)
        Me.Tableau_combi.TabIndex = 0
        '
        'Numéro_combi
        '
        Me.Numéro_combi.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Numéro_combi.HeaderText = "Numéro combinaison"
        Me.Numéro_combi.Name = "Numéro_combi"
        Me.Numéro_combi.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Numéro_combi.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Numéro_combi.Width = 101
        '
        'Nom_combinaisons
        '
        Me.Nom_combinaisons.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Nom_combinaisons.HeaderText = "Nom"
        Me.Nom_combinaisons.Name = "Nom_combinaisons"
        Me.Nom_combinaisons.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Nom_combinaisons.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Nom_combinaisons.Width = 35
        '
        'Cas1
        '
        Me.Cas1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Cas1.HeaderText = "Cas"
        Me.Cas1.Name = "Cas1"
        Me.Cas1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Cas1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cas1.Width = 31
        '
        'Coef01
        '
        Me.Coef01.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Coef01.HeaderText = "Coef"
        Me.Coef01.Name = "Coef01"
        Me.Coef01.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Coef01.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Coef01.Width = 35
        '
        'Suppression_combi
        '
        Me.Suppression_combi.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Suppression_combi.HeaderText = "Suppression"
        Me.Suppression_combi.Name = "Suppression_combi"
        Me.Suppression_combi.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Suppression_combi.Text = "Suppression"
        Me.Suppression_combi.ToolTipText = "Suppression combi"
        Me.Suppression_combi.UseColumnTextForButtonValue = True
        Me.Suppression_combi.Width = 71
        '
        'Chargement
        '
        Me.Chargement.Controls.Add(Me.SplitContainer_Chargement)
        Me.Chargement.Location = New System.Drawing.Point(4, 22)
        Me.Chargement.Name = "Chargement"
        Me.Chargement.Padding = New System.Windows.Forms.Padding(3)
        Me.Chargement.Size = New System.Drawing.Size(494, 432)
        Me.Chargement.TabIndex = 2
        Me.Chargement.Text = "Chargement"
        Me.Chargement.UseVisualStyleBackColor = True
        '
        'SplitContainer_Chargement
        '
        Me.SplitContainer_Chargement.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer_Chargement.IsSplitterFixed = True
        Me.SplitContainer_Chargement.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer_Chargement.Name = "SplitContainer_Chargement"
        Me.SplitContainer_Chargement.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer_Chargement.Panel1
        '
        Me.SplitContainer_Chargement.Panel1.Controls.Add(Me.Panel4)
        '
        'SplitContainer_Chargement.Panel2
        '
        Me.SplitContainer_Chargement.Panel2.Controls.Add(Me.Tableau_charge)
        Me.SplitContainer_Chargement.Size = New System.Drawing.Size(488, 426)
        Me.SplitContainer_Chargement.SplitterDistance = 29
        Me.SplitContainer_Chargement.TabIndex = 3
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.Ajout_ligne_chargement)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(488, 29)
        Me.Panel4.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(97, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(334, 24)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Vous pouvez tout charger avec ""tout""." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Vous pouvez c" & _
            "harger plusieurs noeuds ou barres en séparant par ""/"" : ex. 1/4/6/8."
        '
        'Ajout_ligne_chargement
        '
        Me.Ajout_ligne_chargement.Location = New System.Drawing.Point(3, 3)
        Me.Ajout_ligne_chargement.Name = "Ajout_ligne_chargement"
        Me.Ajout_ligne_chargement.Size = New System.Drawing.Size(75, 23)
        Me.Ajout_ligne_chargement.TabIndex = 1
        Me.Ajout_ligne_chargement.Text = "Ajout ligne"
        Me.Ajout_ligne_chargement.UseVisualStyleBackColor = True
        '
        'Tableau_charge
        '
        Me.Tableau_charge.AllowUserToAddRows = False
        Me.Tableau_charge.AllowUserToDeleteRows = False
        Me.Tableau_charge.AllowUserToResizeColumns = False
        Me.Tableau_charge.AllowUserToResizeRows = False
        Me.Tableau_charge.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Tableau_charge.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Cas, Me.Nom_chargement, Me.Type, Me.Localisation, Me.FXglobal, Me.FYglobal, Me.FZglobal, Me.MXglobal, Me.MYglobal, Me.MZglobal, Me.Suppression_charge})
        Me.Tableau_charge.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tableau_charge.Location = New System.Drawing.Point(0, 0)
        Me.Tableau_charge.Name = "Tableau_charge"
        Me.Tableau_charge.RowHeadersVisible = False
        Me.Tableau_charge.Size = New System.Drawing.Size(488, 393)
        Me.Tableau_charge.TabIndex = 0
        '
        'Cas
        '
        Me.Cas.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Cas.Frozen = True
        Me.Cas.HeaderText = "Cas"
        Me.Cas.Name = "Cas"
        Me.Cas.ReadOnly = True
        Me.Cas.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Cas.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Cas.Width = 31
        '
        'Nom_chargement
        '
        Me.Nom_chargement.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Nom_chargement.HeaderText = "Nom"
        Me.Nom_chargement.Name = "Nom_chargement"
        Me.Nom_chargement.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Nom_chargement.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Nom_chargement.Width = 35
        '
        'Type
        '
        Me.Type.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Type.FillWeight = 600.0!
        Me.Type.HeaderText = "Type"
        Me.Type.Items.AddRange(New Object() {"Accélération", "Nodal", "Linéique", "Linéique local", "Dilatation thermique"})
        Me.Type.Name = "Type"
        Me.Type.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Type.Width = 37
        '
        'Localisation
        '
        Me.Localisation.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Localisation.HeaderText = "Localisation"
        Me.Localisation.Name = "Localisation"
        Me.Localisation.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Localisation.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Localisation.Width = 69
        '
        'FXglobal
        '
        Me.FXglobal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.FXglobal.FillWeight = 80.0!
        Me.FXglobal.HeaderText = ""
        Me.FXglobal.Name = "FXglobal"
        Me.FXglobal.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FXglobal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FXglobal.Width = 5
        '
        'FYglobal
        '
        Me.FYglobal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.FYglobal.FillWeight = 80.0!
        Me.FYglobal.HeaderText = ""
        Me.FYglobal.Name = "FYglobal"
        Me.FYglobal.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FYglobal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FYglobal.Width = 5
        '
        'FZglobal
        '
        Me.FZglobal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.FZglobal.FillWeight = 80.0!
        Me.FZglobal.HeaderText = ""
        Me.FZglobal.Name = "FZglobal"
        Me.FZglobal.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.FZglobal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FZglobal.Width = 5
        '
        'MXglobal
        '
        Me.MXglobal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.MXglobal.HeaderText = ""
        Me.MXglobal.Name = "MXglobal"
        Me.MXglobal.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.MXglobal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.MXglobal.Width = 5
        '
        'MYglobal
        '
        Me.MYglobal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.MYglobal.HeaderText = ""
        Me.MYglobal.Name = "MYglobal"
        Me.MYglobal.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.MYglobal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.MYglobal.Width = 5
        '
        'MZglobal
        '
        Me.MZglobal.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.MZglobal.HeaderText = ""
        Me.MZglobal.Name = "MZglobal"
        Me.MZglobal.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.MZglobal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.MZglobal.Width = 5
        '
        'Suppression_charge
        '
        Me.Suppression_charge.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Suppression_charge.HeaderText = "Suppression"
        Me.Suppression_charge.Name = "Suppression_charge"
        Me.Suppression_charge.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Suppression_charge.Text = "Suppression"
        Me.Suppression_charge.ToolTipText = "Suppression charge"
        Me.Suppression_charge.UseColumnTextForButtonValue = True
        Me.Suppression_charge.Width = 71
        '
        'Noeuds
        '
        Me.Noeuds.Controls.Add(Me.SplitContainer_Noeuds)
        Me.Noeuds.Location = New System.Drawing.Point(4, 22)
        Me.Noeuds.Name = "Noeuds"
        Me.Noeuds.Padding = New System.Windows.Forms.Padding(3)
        Me.Noeuds.Size = New System.Drawing.Size(494, 432)
        Me.Noeuds.TabIndex = 0
        Me.Noeuds.Text = "Noeuds"
        Me.Noeuds.UseVisualStyleBackColor = True
        '
        'SplitContainer_Noeuds
        '
        Me.SplitContainer_Noeuds.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer_Noeuds.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer_Noeuds.Name = "SplitContainer_Noeuds"
        Me.SplitContainer_Noeuds.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer_Noeuds.Panel1
        '
        Me.SplitContainer_Noeuds.Panel1.Controls.Add(Me.Panel2)
        '
        'SplitContainer_Noeuds.Panel2
        '
        Me.SplitContainer_Noeuds.Panel2.Controls.Add(Me.Tableau_noeud)
        Me.SplitContainer_Noeuds.Size = New System.Drawing.Size(488, 426)
        Me.SplitContainer_Noeuds.SplitterDistance = 26
        Me.SplitContainer_Noeuds.TabIndex = 5
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Ajout_ligne_noeud)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(488, 26)
        Me.Panel2.TabIndex = 4
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(97, -1)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(326, 24)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Pour un calcul dans le plan, bloquez les ddl hors plan (au niveau des appuis)." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ex. : pou" & _
            "tre suivant X sur 2 appuis chargée en Z. Bloquez DX_DY_DZ_RX_RZ."
        '
        'Ajout_ligne_noeud
        '
        Me.Ajout_ligne_noeud.Location = New System.Drawing.Point(3, 3)
        Me.Ajout_ligne_noeud.Name = "Ajout_ligne_noeud"
        Me.Ajout_ligne_noeud.Size = New System.Drawing.Size(75, 23)
        Me.Ajout_ligne_noeud.TabIndex = 3
        Me.Ajout_ligne_noeud.Text = "Ajout ligne"
        Me.Ajout_ligne_noeud.UseVisualStyleBackColor = True
        '
        'Tableau_noeud
        '
        Me.Tableau_noeud.AllowUserToAddRows = False
        Me.Tableau_noeud.AllowUserToDeleteRows = False
        Me.Tableau_noeud.AllowUserToResizeColumns = False
        Me.Tableau_noeud.AllowUserToResizeRows = False
        Me.Tableau_noeud.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Tableau_noeud.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Noeud, Me.X, Me.Y, Me.Z, Me.Appui, Me.Platine, Me.Suppression_noeud})
        Me.Tableau_noeud.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tableau_noeud.Location = New System.Drawing.Point(0, 0)
        Me.Tableau_noeud.Name = "Tableau_noeud"
        Me.Tableau_noeud.RowHeadersVisible = False
        Me.Tableau_noeud.Size = New System.Drawing.Size(488, 396)
        Me.Tableau_noeud.TabIndex = 2
        '
        'Noeud
        '
        Me.Noeud.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Noeud.HeaderText = "Noeud"
        Me.Noeud.Name = "Noeud"
        Me.Noeud.ReadOnly = True
        Me.Noeud.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Noeud.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Noeud.Width = 45
        '
        'X
        '
        Me.X.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.X.HeaderText = "X (mm)"
        Me.X.Name = "X"
        Me.X.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.X.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.X.Width = 45
        '
        'Y
        '
        Me.Y.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Y.HeaderText = "Y (mm)"
        Me.Y.Name = "Y"
        Me.Y.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Y.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Y.Width = 45
        '
        'Z
        '
        Me.Z.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Z.HeaderText = "Z (mm)"
        Me.Z.Name = "Z"
        Me.Z.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Z.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Z.Width = 45
        '
        'Appui
        '
        Me.Appui.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Appui.HeaderText = "Appui"
        Me.Appui.Name = "Appui"
        Me.Appui.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Appui.Width = 40
        '
        'Platine
        '
        Me.Platine.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Platine.HeaderText = "Platine"
        Me.Platine.Name = "Platine"
        Me.Platine.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Platine.Text = "Platine"
        Me.Platine.ToolTipText = "Platine"
        Me.Platine.UseColumnTextForButtonValue = True
        Me.Platine.Width = 45
        '
        'Suppression_noeud
        '
        Me.Suppression_noeud.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Suppression_noeud.HeaderText = "Suppression"
        Me.Suppression_noeud.Name = "Suppression_noeud"
        Me.Suppression_noeud.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Suppression_noeud.Text = "Suppression"
        Me.Suppression_noeud.ToolTipText = "Suppression noeud"
        Me.Suppression_noeud.UseColumnTextForButtonValue = True
        Me.Suppression_noeud.Width = 71
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.Noeuds)
        Me.TabControl1.Controls.Add(Me.Barres)
        Me.TabControl1.Controls.Add(Me.Chargement)
        Me.TabControl1.Controls.Add(Me.Combinaisons)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(502, 458)
        Me.TabControl1.TabIndex = 0
        '
        'Barres
        '
        Me.Barres.Controls.Add(Me.SplitContainer_Barres)
        Me.Barres.Location = New System.Drawing.Point(4, 22)
        Me.Barres.Name = "Barres"
        Me.Barres.Padding = New System.Windows.Forms.Padding(3)
        Me.Barres.Size = New System.Drawing.Size(494, 432)
        Me.Barres.TabIndex = 1
        Me.Barres.Text = "Barres"
        Me.Barres.UseVisualStyleBackColor = True
        '
        'SplitContainer_Barres
        '
        Me.SplitContainer_Barres.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer_Barres.IsSplitterFixed = True
        Me.SplitContainer_Barres.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer_Barres.Name = "SplitContainer_Barres"
        Me.SplitContainer_Barres.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer_Barres.Panel1
        '
        Me.SplitContainer_Barres.Panel1.Controls.Add(Me.Panel3)
        '
        'SplitContainer_Barres.Panel2
        '
        Me.SplitContainer_Barres.Panel2.Controls.Add(Me.Tableau_barre)
        Me.SplitContainer_Barres.Size = New System.Drawing.Size(488, 426)
        Me.SplitContainer_Barres.SplitterDistance = 82
        Me.SplitContainer_Barres.TabIndex = 10
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.Ajout_ligne_barre)
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.liste_barres)
        Me.Panel3.Controls.Add(Me.bouton_mailleur)
        Me.Panel3.Controls.Add(Me.Mailleur)
        Me.Panel3.Controls.Add(Me.TextBox1)
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(488, 82)
        Me.Panel3.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(9, 29)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(285, 48)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = resources.GetString("Label6.Text")
        '
        'Ajout_ligne_barre
        '
        Me.Ajout_ligne_barre.Location = New System.Drawing.Point(3, 3)
        Me.Ajout_ligne_barre.Name = "Ajout_ligne_barre"
        Me.Ajout_ligne_barre.Size = New System.Drawing.Size(75, 23)
        Me.Ajout_ligne_barre.TabIndex = 2
        Me.Ajout_ligne_barre.Text = "Ajout ligne"
        Me.Ajout_ligne_barre.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(249, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Liste barres"
        '
        'liste_barres
        '
        Me.liste_barres.FormattingEnabled = True
        Me.liste_barres.Location = New System.Drawing.Point(314, 3)
        Me.liste_barres.Name = "liste_barres"
        Me.liste_barres.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.liste_barres.Size = New System.Drawing.Size(57, 82)
        Me.liste_barres.TabIndex = 3
        '
        'bouton_mailleur
        '
        Me.bouton_mailleur.Location = New System.Drawing.Point(452, 29)
        Me.bouton_mailleur.Name = "bouton_mailleur"
        Me.bouton_mailleur.Size = New System.Drawing.Size(31, 20)
        Me.bouton_mailleur.TabIndex = 7
        Me.bouton_mailleur.Text = "OK"
        Me.bouton_mailleur.UseVisualStyleBackColor = True
        '
        'Mailleur
        '
        Me.Mailleur.AutoSize = True
        Me.Mailleur.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mailleur.Location = New System.Drawing.Point(84, 6)
        Me.Mailleur.Name = "Mailleur"
        Me.Mailleur.Size = New System.Drawing.Size(136, 13)
        Me.Mailleur.TabIndex = 4
        Me.Mailleur.Text = "Mailleur (scission de barres)"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(457, 3)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(26, 20)
        Me.TextBox1.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(378, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Nombre barres"
        '
        'Tableau_barre
        '
        Me.Tableau_barre.AllowUserToAddRows = False
        Me.Tableau_barre.AllowUserToDeleteRows = False
        Me.Tableau_barre.AllowUserToResizeColumns = False
        Me.Tableau_barre.AllowUserToResizeRows = False
        Me.Tableau_barre.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Tableau_barre.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Barre, Me.Noeud1, Me.Noeud2, Me.Profilé, Me.Liaisons, Me.Matériau, Me.Angle, Me.Assemblage, Me.Suppression_barre})
        Me.Tableau_barre.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tableau_barre.Location = New System.Drawing.Point(0, 0)
        Me.Tableau_barre.Name = "Tableau_barre"
        Me.Tableau_barre.RowHeadersVisible = False
        Me.Tableau_barre.Size = New System.Drawing.Size(488, 340)
        Me.Tableau_barre.TabIndex = 0
        '
        'SplitContainer_saisie
        '
        Me.SplitContainer_saisie.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer_saisie.IsSplitterFixed = True
        Me.SplitContainer_saisie.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer_saisie.Name = "SplitContainer_saisie"
        Me.SplitContainer_saisie.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer_saisie.Panel1
        '
        Me.SplitContainer_saisie.Panel1.Controls.Add(Me.TabControl1)
        '
        'SplitContainer_saisie.Panel2
        '
        Me.SplitContainer_saisie.Panel2.Controls.Add(Me.Panel1)
        Me.SplitContainer_saisie.Size = New System.Drawing.Size(502, 520)
        Me.SplitContainer_saisie.SplitterDistance = 458
        Me.SplitContainer_saisie.TabIndex = 72
        '
        'Barre
        '
        Me.Barre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Barre.HeaderText = "Barre"
        Me.Barre.Name = "Barre"
        Me.Barre.ReadOnly = True
        Me.Barre.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Barre.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Barre.Width = 38
        '
        'Noeud1
        '
        Me.Noeud1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Noeud1.HeaderText = "Noeud 1"
        Me.Noeud1.Name = "Noeud1"
        Me.Noeud1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Noeud1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Noeud1.Width = 54
        '
        'Noeud2
        '
        Me.Noeud2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Noeud2.HeaderText = "Noeud 2"
        Me.Noeud2.Name = "Noeud2"
        Me.Noeud2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Noeud2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Noeud2.Width = 54
        '
        'Profilé
        '
        Me.Profilé.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Profilé.HeaderText = "Profilé"
        Me.Profilé.Name = "Profilé"
        Me.Profilé.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Profilé.Width = 42
        '
        'Liaisons
        '
        Me.Liaisons.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Liaisons.HeaderText = "Liaisons"
        Me.Liaisons.Items.AddRange(New Object() {"Enc-Enc", "Art-Art", "Art-Enc", "Enc-Art"})
        Me.Liaisons.Name = "Liaisons"
        Me.Liaisons.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Liaisons.Width = 51
        '
        'Matériau
        '
        Me.Matériau.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Matériau.HeaderText = "Matériau"
        Me.Matériau.Name = "Matériau"
        Me.Matériau.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Matériau.Width = 54
        '
        'Angle
        '
        Me.Angle.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Angle.HeaderText = "α (°)"
        Me.Angle.Name = "Angle"
        Me.Angle.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Angle.Width = 33
        '
        'Assemblage
        '
        Me.Assemblage.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Assemblage.HeaderText = "Assemblages"
        Me.Assemblage.Name = "Assemblage"
        Me.Assemblage.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Assemblage.Text = "Assemblages"
        Me.Assemblage.ToolTipText = "Assemblages"
        Me.Assemblage.UseColumnTextForButtonValue = True
        Me.Assemblage.Width = 75
        '
        'Suppression_barre
        '
        Me.Suppression_barre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        Me.Suppression_barre.HeaderText = "Suppression"
        Me.Suppression_barre.Name = "Suppression_barre"
        Me.Suppression_barre.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Suppression_barre.Text = "Suppression"
        Me.Suppression_barre.ToolTipText = "Suppression barre"
        Me.Suppression_barre.UseColumnTextForButtonValue = True
        Me.Suppression_barre.Width = 71
        '
        'Données_définition
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(502, 520)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainer_saisie)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "Données_définition"
        Me.Text = "Définition des données"
        Me.Panel1.ResumeLayout(False)
        Me.Panel_bouton_droite.ResumeLayout(False)
        Me.Panel_bouton_droite.PerformLayout()
        Me.Combinaisons.ResumeLayout(False)
        Me.SplitContainer_Combinaisons.Panel1.ResumeLayout(False)
        Me.SplitContainer_Combinaisons.Panel2.ResumeLayout(False)
        Me.SplitContainer_Combinaisons.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.Tableau_combi, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Chargement.ResumeLayout(False)
        Me.SplitContainer_Chargement.Panel1.ResumeLayout(False)
        Me.SplitContainer_Chargement.Panel2.ResumeLayout(False)
        Me.SplitContainer_Chargement.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.Tableau_charge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Noeuds.ResumeLayout(False)
        Me.SplitContainer_Noeuds.Panel1.ResumeLayout(False)
        Me.SplitContainer_Noeuds.Panel2.ResumeLayout(False)
        Me.SplitContainer_Noeuds.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.Tableau_noeud, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.Barres.ResumeLayout(False)
        Me.SplitContainer_Barres.Panel1.ResumeLayout(False)
        Me.SplitContainer_Barres.Panel2.ResumeLayout(False)
        Me.SplitContainer_Barres.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.Tableau_barre, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer_saisie.Panel1.ResumeLayout(False)
        Me.SplitContainer_saisie.Panel2.ResumeLayout(False)
        Me.SplitContainer_saisie.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Lancement_calculs As System.Windows.Forms.Button
    Friend WithEvents Fermer As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Vue As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Combinaisons As System.Windows.Forms.TabPage
    Friend WithEvents Ajout_ligne_combi As System.Windows.Forms.Button
    Friend WithEvents Suppression_colonnes_combi As System.Windows.Forms.Button
    Friend WithEvents Tableau_combi As System.Windows.Forms.DataGridView
    Friend WithEvents Rajout_colonnes_combi As System.Windows.Forms.Button
    Friend WithEvents Chargement As System.Windows.Forms.TabPage
    Friend WithEvents Ajout_ligne_chargement As System.Windows.Forms.Button
    Friend WithEvents Tableau_charge As System.Windows.Forms.DataGridView
    Friend WithEvents Noeuds As System.Windows.Forms.TabPage
    Friend WithEvents Ajout_ligne_noeud As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Barres As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents bouton_mailleur As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Mailleur As System.Windows.Forms.Label
    Friend WithEvents liste_barres As System.Windows.Forms.ListBox
    Friend WithEvents Ajout_ligne_barre As System.Windows.Forms.Button
    Friend WithEvents Tableau_barre As System.Windows.Forms.DataGridView
    Friend WithEvents SplitContainer_saisie As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer_Noeuds As System.Windows.Forms.SplitContainer
    Friend WithEvents Tableau_noeud As System.Windows.Forms.DataGridView
    Friend WithEvents SplitContainer_Barres As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer_Chargement As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer_Combinaisons As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Numéro_combi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nom_combinaisons As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cas1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Coef01 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Suppression_combi As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Panel_bouton_droite As System.Windows.Forms.Panel
    Friend WithEvents Cas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nom_chargement As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Type As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Localisation As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FXglobal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FYglobal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FZglobal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MXglobal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MYglobal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MZglobal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Suppression_charge As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Noeud As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents X As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Y As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Z As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Appui As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Platine As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Suppression_noeud As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Barre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Noeud1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Noeud2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Profilé As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Liaisons As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Matériau As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Angle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Assemblage As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Suppression_barre As System.Windows.Forms.DataGridViewButtonColumn

End Class
