<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Résultats_efforts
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Tableau_résultats_efforts = New System.Windows.Forms.DataGridView()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Barre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Noeud = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fw = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Mu = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Mv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Mw = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Type = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nombre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Apothème = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sigma_perp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.to_perp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.to_para = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Contrainte_equivalente = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.sigma_adm = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ratio_soudure = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Diamètre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Traction = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cisaillement = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ratio_traction = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ratio_cisaillement = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ratio_combine = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.Tableau_résultats_efforts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Tableau_résultats_efforts
        '
        Me.Tableau_résultats_efforts.AllowUserToAddRows = False
        Me.Tableau_résultats_efforts.AllowUserToDeleteRows = False
        Me.Tableau_résultats_efforts.AllowUserToResizeColumns = False
        Me.Tableau_résultats_efforts.AllowUserToResizeRows = False
        Me.Tableau_résultats_efforts.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.Tableau_résultats_efforts.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Tableau_résultats_efforts.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Barre, Me.Noeud, Me.Cas, Me.Fu, Me.Fv, Me.Fw, Me.Mu, Me.Mv, Me.Mw, Me.Type, Me.Nombre, Me.Apothème, Me.Sigma_perp, Me.to_perp, Me.to_para, Me.Contrainte_equivalente, Me.sigma_adm, Me.Ratio_soudure, Me.Diamètre, Me.Traction, Me.Cisaillement, Me.Ratio_traction, Me.Ratio_cisaillement, Me.Ratio_combine})
        Me.Tableau_résultats_efforts.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Tableau_résultats_efforts.Location = New System.Drawing.Point(12, 50)
        Me.Tableau_résultats_efforts.Name = "Tableau_résultats_efforts"
        Me.Tableau_résultats_efforts.RowHeadersVisible = False
        DataGridViewCellStyle1.NullValue = "zéro"
        Me.Tableau_résultats_efforts.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.Tableau_résultats_efforts.Size = New System.Drawing.Size(609, 500)
        Me.Tableau_résultats_efforts.TabIndex = 1
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(635, 527)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Fermer"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(379, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(130, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Précision (nbre décimales)"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(525, 11)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(45, 20)
        Me.TextBox1.TabIndex = 4
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(591, 9)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(30, 23)
        Me.Button2.TabIndex = 5
        Me.Button2.Text = "OK"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(632, 218)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 13)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Sélection cas"
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(635, 246)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListBox2.Size = New System.Drawing.Size(68, 160)
        Me.ListBox2.TabIndex = 13
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(635, 484)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(116, 23)
        Me.Button5.TabIndex = 16
        Me.Button5.Text = "Export EXCEL"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(635, 84)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListBox1.Size = New System.Drawing.Size(64, 95)
        Me.ListBox1.TabIndex = 17
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(632, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 13)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Sélection barre"
        '
        'Barre
        '
        Me.Barre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Barre.HeaderText = "Barre"
        Me.Barre.Name = "Barre"
        Me.Barre.ReadOnly = True
        Me.Barre.Width = 40
        '
        'Noeud
        '
        Me.Noeud.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Noeud.HeaderText = "Noeud"
        Me.Noeud.Name = "Noeud"
        Me.Noeud.ReadOnly = True
        Me.Noeud.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Noeud.Width = 45
        '
        'Cas
        '
        Me.Cas.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Cas.HeaderText = "Cas"
        Me.Cas.Name = "Cas"
        Me.Cas.ReadOnly = True
        Me.Cas.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Cas.Width = 35
        '
        'Fu
        '
        Me.Fu.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Fu.HeaderText = "Fu (N)"
        Me.Fu.Name = "Fu"
        Me.Fu.ReadOnly = True
        Me.Fu.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Fu.Width = 61
        '
        'Fv
        '
        Me.Fv.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Fv.HeaderText = "Fv (N)"
        Me.Fv.Name = "Fv"
        Me.Fv.ReadOnly = True
        Me.Fv.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Fv.Width = 61
        '
        'Fw
        '
        Me.Fw.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Fw.HeaderText = "Fw (N)"
        Me.Fw.Name = "Fw"
        Me.Fw.ReadOnly = True
        Me.Fw.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Fw.Width = 63
        '
        'Mu
        '
        Me.Mu.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Mu.HeaderText = "Mu (N.m)"
        Me.Mu.Name = "Mu"
        Me.Mu.ReadOnly = True
        Me.Mu.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Mu.Width = 75
        '
        'Mv
        '
        Me.Mv.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Mv.HeaderText = "Mv (N.m)"
        Me.Mv.Name = "Mv"
        Me.Mv.ReadOnly = True
        Me.Mv.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Mv.Width = 75
        '
        'Mw
        '
        Me.Mw.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Mw.HeaderText = "Mw (N.m)"
        Me.Mw.Name = "Mw"
        Me.Mw.ReadOnly = True
        Me.Mw.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Mw.Width = 77
        '
        'Type
        '
        Me.Type.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Type.HeaderText = "Type"
        Me.Type.Name = "Type"
        Me.Type.ReadOnly = True
        Me.Type.Width = 55
        '
        'Nombre
        '
        Me.Nombre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Nombre.HeaderText = "Nombre"
        Me.Nombre.Name = "Nombre"
        Me.Nombre.ReadOnly = True
        Me.Nombre.Width = 50
        '
        'Apothème
        '
        Me.Apothème.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.White
        Me.Apothème.DefaultCellStyle = DataGridViewCellStyle9
        Me.Apothème.HeaderText = "Apothème (mm)"
        Me.Apothème.Name = "Apothème"
        Me.Apothème.ReadOnly = True
        Me.Apothème.Width = 60
        '
        'Sigma_perp
        '
        Me.Sigma_perp.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.White
        Me.Sigma_perp.DefaultCellStyle = DataGridViewCellStyle8
        Me.Sigma_perp.HeaderText = "σ perp (MPa)"
        Me.Sigma_perp.Name = "Sigma_perp"
        Me.Sigma_perp.ReadOnly = True
        Me.Sigma_perp.Width = 63
        '
        'to_perp
        '
        Me.to_perp.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        Me.to_perp.DefaultCellStyle = DataGridViewCellStyle2
        Me.to_perp.HeaderText = "τ perp (MPa)"
        Me.to_perp.Name = "to_perp"
        Me.to_perp.ReadOnly = True
        Me.to_perp.Width = 62
        '
        'to_para
        '
        Me.to_para.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        Me.to_para.DefaultCellStyle = DataGridViewCellStyle3
        Me.to_para.HeaderText = "τ para (MPa)"
        Me.to_para.Name = "to_para"
        Me.to_para.ReadOnly = True
        Me.to_para.Width = 62
        '
        'Contrainte_equivalente
        '
        Me.Contrainte_equivalente.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Contrainte_equivalente.HeaderText = "σ eq (MPa)"
        Me.Contrainte_equivalente.Name = "Contrainte_equivalente"
        Me.Contrainte_equivalente.ReadOnly = True
        Me.Contrainte_equivalente.Width = 79
        '
        'sigma_adm
        '
        Me.sigma_adm.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        Me.sigma_adm.DefaultCellStyle = DataGridViewCellStyle4
        Me.sigma_adm.HeaderText = "σ adm (MPa)"
        Me.sigma_adm.Name = "sigma_adm"
        Me.sigma_adm.ReadOnly = True
        Me.sigma_adm.Width = 62
        '
        'Ratio_soudure
        '
        Me.Ratio_soudure.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        Me.Ratio_soudure.DefaultCellStyle = DataGridViewCellStyle5
        Me.Ratio_soudure.HeaderText = "Ratio soudure"
        Me.Ratio_soudure.Name = "Ratio_soudure"
        Me.Ratio_soudure.ReadOnly = True
        Me.Ratio_soudure.Width = 55
        '
        'Diamètre
        '
        Me.Diamètre.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        Me.Diamètre.DefaultCellStyle = DataGridViewCellStyle6
        Me.Diamètre.HeaderText = "Diamètre"
        Me.Diamètre.Name = "Diamètre"
        Me.Diamètre.ReadOnly = True
        Me.Diamètre.Width = 50
        '
        'Traction
        '
        Me.Traction.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.White
        Me.Traction.DefaultCellStyle = DataGridViewCellStyle7
        Me.Traction.HeaderText = "Traction (N)"
        Me.Traction.Name = "Traction"
        Me.Traction.ReadOnly = True
        Me.Traction.Width = 57
        '
        'Cisaillement
        '
        Me.Cisaillement.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.White
        Me.Cisaillement.DefaultCellStyle = DataGridViewCellStyle10
        Me.Cisaillement.HeaderText = "Cisaillement (N)"
        Me.Cisaillement.Name = "Cisaillement"
        Me.Cisaillement.ReadOnly = True
        Me.Cisaillement.Width = 65
        '
        'Ratio_traction
        '
        Me.Ratio_traction.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.White
        Me.Ratio_traction.DefaultCellStyle = DataGridViewCellStyle11
        Me.Ratio_traction.HeaderText = "Ratio T"
        Me.Ratio_traction.Name = "Ratio_traction"
        Me.Ratio_traction.ReadOnly = True
        Me.Ratio_traction.Width = 40
        '
        'Ratio_cisaillement
        '
        Me.Ratio_cisaillement.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.White
        Me.Ratio_cisaillement.DefaultCellStyle = DataGridViewCellStyle12
        Me.Ratio_cisaillement.HeaderText = "Ratio C"
        Me.Ratio_cisaillement.Name = "Ratio_cisaillement"
        Me.Ratio_cisaillement.ReadOnly = True
        Me.Ratio_cisaillement.Width = 40
        '
        'Ratio_combine
        '
        Me.Ratio_combine.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.White
        Me.Ratio_combine.DefaultCellStyle = DataGridViewCellStyle13
        Me.Ratio_combine.HeaderText = "Ratio combiné"
        Me.Ratio_combine.Name = "Ratio_combine"
        Me.Ratio_combine.ReadOnly = True
        Me.Ratio_combine.Width = 48
        '
        'Résultats_efforts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(767, 571)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Tableau_résultats_efforts)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "Résultats_efforts"
        Me.Text = "Résultats_efforts"
        CType(Me.Tableau_résultats_efforts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Tableau_résultats_efforts As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Barre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Noeud As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fw As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Mu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Mv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Mw As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Type As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nombre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Apothème As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sigma_perp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents to_perp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents to_para As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Contrainte_equivalente As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents sigma_adm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ratio_soudure As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Diamètre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Traction As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cisaillement As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ratio_traction As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ratio_cisaillement As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ratio_combine As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
