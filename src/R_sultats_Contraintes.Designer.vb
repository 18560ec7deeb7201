<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Résultats_Contraintes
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Tableau_résultats_contraintes = New System.Windows.Forms.DataGridView
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.ListBox2 = New System.Windows.Forms.ListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Button5 = New System.Windows.Forms.Button
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Barre = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Noeud = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cas = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Axial = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FlexionY = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FlexionZ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CisaillementY = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CisaillementZ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Torsion = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Longi = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cisaillement = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.VonMises = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.Tableau_résultats_contraintes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Tableau_résultats_contraintes
        '
        Me.Tableau_résultats_contraintes.AllowUserToAddRows = False
        Me.Tableau_résultats_contraintes.AllowUserToDeleteRows = False
        Me.Tableau_résultats_contraintes.AllowUserToResizeColumns = False
        Me.Tableau_résultats_contraintes.AllowUserToResizeRows = False
        Me.Tableau_résultats_contraintes.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.Tableau_résultats_contraintes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Tableau_résultats_contraintes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Barre, Me.Noeud, Me.Cas, Me.Axial, Me.FlexionY, Me.FlexionZ, Me.CisaillementY, Me.CisaillementZ, Me.Torsion, Me.Longi, Me.Cisaillement, Me.VonMises})
        Me.Tableau_résultats_contraintes.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Tableau_résultats_contraintes.Location = New System.Drawing.Point(12, 37)
        Me.Tableau_résultats_contraintes.Name = "Tableau_résultats_contraintes"
        Me.Tableau_résultats_contraintes.RowHeadersVisible = False
        DataGridViewCellStyle1.NullValue = "zéro"
        Me.Tableau_résultats_contraintes.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.Tableau_résultats_contraintes.Size = New System.Drawing.Size(673, 500)
        Me.Tableau_résultats_contraintes.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(413, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(130, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Précision (nbre décimales)"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(559, 6)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(45, 20)
        Me.TextBox1.TabIndex = 5
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(623, 4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(30, 23)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = "OK"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(694, 514)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "Fermer"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(694, 231)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListBox2.Size = New System.Drawing.Size(68, 160)
        Me.ListBox2.TabIndex = 10
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(691, 198)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Sélection cas"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(694, 476)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(116, 23)
        Me.Button5.TabIndex = 12
        Me.Button5.Text = "Export EXCEL"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(694, 67)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListBox1.Size = New System.Drawing.Size(64, 95)
        Me.ListBox1.TabIndex = 14
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(691, 37)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 13)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Sélection barre"
        '
        'Barre
        '
        Me.Barre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Barre.HeaderText = "Barre"
        Me.Barre.Name = "Barre"
        Me.Barre.ReadOnly = True
        Me.Barre.Width = 57
        '
        'Noeud
        '
        Me.Noeud.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Noeud.HeaderText = "Noeud"
        Me.Noeud.Name = "Noeud"
        Me.Noeud.ReadOnly = True
        Me.Noeud.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Noeud.Width = 64
        '
        'Cas
        '
        Me.Cas.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Cas.HeaderText = "Cas"
        Me.Cas.Name = "Cas"
        Me.Cas.ReadOnly = True
        Me.Cas.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Cas.Width = 50
        '
        'Axial
        '
        Me.Axial.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Axial.HeaderText = "Axial (MPa)"
        Me.Axial.Name = "Axial"
        Me.Axial.ReadOnly = True
        Me.Axial.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Axial.Width = 79
        '
        'FlexionY
        '
        Me.FlexionY.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.FlexionY.FillWeight = 5.0!
        Me.FlexionY.HeaderText = "Flexion Y (MPa)"
        Me.FlexionY.MinimumWidth = 10
        Me.FlexionY.Name = "FlexionY"
        Me.FlexionY.ReadOnly = True
        Me.FlexionY.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FlexionY.Width = 72
        '
        'FlexionZ
        '
        Me.FlexionZ.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.FlexionZ.HeaderText = "Flexion Z (MPa)"
        Me.FlexionZ.Name = "FlexionZ"
        Me.FlexionZ.ReadOnly = True
        Me.FlexionZ.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.FlexionZ.Width = 72
        '
        'CisaillementY
        '
        Me.CisaillementY.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CisaillementY.HeaderText = "Cisaillement Y (MPa)"
        Me.CisaillementY.Name = "CisaillementY"
        Me.CisaillementY.ReadOnly = True
        Me.CisaillementY.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CisaillementY.Width = 92
        '
        'CisaillementZ
        '
        Me.CisaillementZ.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.CisaillementZ.HeaderText = "Cisaillement Z (MPa)"
        Me.CisaillementZ.Name = "CisaillementZ"
        Me.CisaillementZ.ReadOnly = True
        Me.CisaillementZ.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.CisaillementZ.Width = 92
        '
        'Torsion
        '
        Me.Torsion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Torsion.HeaderText = "Torsion (MPa)"
        Me.Torsion.Name = "Torsion"
        Me.Torsion.ReadOnly = True
        Me.Torsion.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Torsion.Width = 90
        '
        'Longi
        '
        Me.Longi.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Longi.HeaderText = "σ (MPa)"
        Me.Longi.Name = "Longi"
        Me.Longi.ReadOnly = True
        Me.Longi.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Longi.Width = 65
        '
        'Cisaillement
        '
        Me.Cisaillement.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Cisaillement.HeaderText = "τ (MPa)"
        Me.Cisaillement.Name = "Cisaillement"
        Me.Cisaillement.ReadOnly = True
        Me.Cisaillement.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Cisaillement.Width = 64
        '
        'VonMises
        '
        Me.VonMises.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.VonMises.HeaderText = "Von Mises (MPa)"
        Me.VonMises.Name = "VonMises"
        Me.VonMises.ReadOnly = True
        Me.VonMises.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.VonMises.Width = 103
        '
        'Résultats_Contraintes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(810, 558)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Tableau_résultats_contraintes)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "Résultats_Contraintes"
        Me.Text = "Résultats_Contraintes"
        CType(Me.Tableau_résultats_contraintes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Tableau_résultats_contraintes As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Barre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Noeud As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Axial As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FlexionY As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FlexionZ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CisaillementY As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CisaillementZ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Torsion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Longi As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cisaillement As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VonMises As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
