<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Résultats_Réactions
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
        Me.Tableau_résultats_réactions = New System.Windows.Forms.DataGridView
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.ListBox2 = New System.Windows.Forms.ListBox
        Me.Button5 = New System.Windows.Forms.Button
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Noeud = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cas = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Fx = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Fy = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Fz = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Mx = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.My = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Mz = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Traction_Max = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Cisaillement_Max = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.Tableau_résultats_réactions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Tableau_résultats_réactions
        '
        Me.Tableau_résultats_réactions.AllowUserToAddRows = False
        Me.Tableau_résultats_réactions.AllowUserToDeleteRows = False
        Me.Tableau_résultats_réactions.AllowUserToResizeColumns = False
        Me.Tableau_résultats_réactions.AllowUserToResizeRows = False
        Me.Tableau_résultats_réactions.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.Tableau_résultats_réactions.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Tableau_résultats_réactions.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Noeud, Me.Cas, Me.Fx, Me.Fy, Me.Fz, Me.Mx, Me.My, Me.Mz, Me.Traction_Max, Me.Cisaillement_Max})
        Me.Tableau_résultats_réactions.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Tableau_résultats_réactions.Location = New System.Drawing.Point(26, 41)
        Me.Tableau_résultats_réactions.Name = "Tableau_résultats_réactions"
        Me.Tableau_résultats_réactions.RowHeadersVisible = False
        DataGridViewCellStyle1.NullValue = "zéro"
        Me.Tableau_résultats_réactions.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.Tableau_résultats_réactions.Size = New System.Drawing.Size(673, 500)
        Me.Tableau_résultats_réactions.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(345, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(130, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Précision (nbre décimales)"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(481, 12)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(45, 20)
        Me.TextBox1.TabIndex = 5
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(533, 9)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(30, 23)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = "OK"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(728, 518)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "Fermer"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(725, 208)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 13)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Sélection cas"
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(728, 224)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListBox2.Size = New System.Drawing.Size(68, 160)
        Me.ListBox2.TabIndex = 14
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(709, 471)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(94, 23)
        Me.Button5.TabIndex = 17
        Me.Button5.Text = "Export EXCEL"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(728, 57)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListBox1.Size = New System.Drawing.Size(68, 121)
        Me.ListBox1.TabIndex = 18
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(716, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 13)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "Sélection appui"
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
        'Fx
        '
        Me.Fx.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Fx.HeaderText = "Fx (N)"
        Me.Fx.Name = "Fx"
        Me.Fx.ReadOnly = True
        Me.Fx.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Fx.Width = 56
        '
        'Fy
        '
        Me.Fy.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Fy.HeaderText = "Fy (N)"
        Me.Fy.Name = "Fy"
        Me.Fy.ReadOnly = True
        Me.Fy.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Fy.Width = 56
        '
        'Fz
        '
        Me.Fz.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Fz.HeaderText = "Fz (N)"
        Me.Fz.Name = "Fz"
        Me.Fz.ReadOnly = True
        Me.Fz.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Fz.Width = 56
        '
        'Mx
        '
        Me.Mx.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Mx.HeaderText = "Mx (N.m)"
        Me.Mx.Name = "Mx"
        Me.Mx.ReadOnly = True
        Me.Mx.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Mx.Width = 69
        '
        'My
        '
        Me.My.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.My.HeaderText = "My (N.m)"
        Me.My.Name = "My"
        Me.My.ReadOnly = True
        Me.My.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.My.Width = 69
        '
        'Mz
        '
        Me.Mz.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Mz.HeaderText = "Mz (N.m)"
        Me.Mz.Name = "Mz"
        Me.Mz.ReadOnly = True
        Me.Mz.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Mz.Width = 69
        '
        'Traction_Max
        '
        Me.Traction_Max.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Traction_Max.HeaderText = "Traction max (N)"
        Me.Traction_Max.Name = "Traction_Max"
        Me.Traction_Max.ReadOnly = True
        Me.Traction_Max.Width = 88
        '
        'Cisaillement_Max
        '
        Me.Cisaillement_Max.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Cisaillement_Max.HeaderText = "Cisaillement max (N)"
        Me.Cisaillement_Max.Name = "Cisaillement_Max"
        Me.Cisaillement_Max.ReadOnly = True
        Me.Cisaillement_Max.Width = 103
        '
        'Résultats_Réactions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(810, 558)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Tableau_résultats_réactions)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "Résultats_Réactions"
        Me.Text = "Résultats_Réactions"
        CType(Me.Tableau_résultats_réactions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Tableau_résultats_réactions As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Noeud As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fx As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fy As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Mx As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents My As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Mz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Traction_Max As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cisaillement_Max As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
