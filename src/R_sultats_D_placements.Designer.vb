<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Résultats_Déplacements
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
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Tableau_résultats_déplacements = New System.Windows.Forms.DataGridView()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Noeud = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Cas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Dx = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Dy = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Dz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rx = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ry = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.Tableau_résultats_déplacements, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Tableau_résultats_déplacements
        '
        Me.Tableau_résultats_déplacements.AllowUserToAddRows = False
        Me.Tableau_résultats_déplacements.AllowUserToDeleteRows = False
        Me.Tableau_résultats_déplacements.AllowUserToResizeColumns = False
        Me.Tableau_résultats_déplacements.AllowUserToResizeRows = False
        Me.Tableau_résultats_déplacements.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Tableau_résultats_déplacements.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.Tableau_résultats_déplacements.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.Tableau_résultats_déplacements.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Noeud, Me.Cas, Me.Dx, Me.Dy, Me.Dz, Me.Rx, Me.Ry, Me.Rz})
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Tableau_résultats_déplacements.DefaultCellStyle = DataGridViewCellStyle6
        Me.Tableau_résultats_déplacements.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Tableau_résultats_déplacements.Location = New System.Drawing.Point(12, 42)
        Me.Tableau_résultats_déplacements.Name = "Tableau_résultats_déplacements"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Tableau_résultats_déplacements.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.Tableau_résultats_déplacements.RowHeadersVisible = False
        DataGridViewCellStyle8.NullValue = "zéro"
        Me.Tableau_résultats_déplacements.RowsDefaultCellStyle = DataGridViewCellStyle8
        Me.Tableau_résultats_déplacements.Size = New System.Drawing.Size(551, 500)
        Me.Tableau_résultats_déplacements.TabIndex = 0
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(587, 519)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Fermer"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(346, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(130, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Précision (nbre décimales)"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(482, 11)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(45, 20)
        Me.TextBox1.TabIndex = 3
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(533, 9)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(30, 23)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "OK"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(578, 226)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 13)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Sélection cas"
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Location = New System.Drawing.Point(581, 253)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListBox2.Size = New System.Drawing.Size(68, 160)
        Me.ListBox2.TabIndex = 13
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(581, 479)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(118, 23)
        Me.Button5.TabIndex = 16
        Me.Button5.Text = "Export EXCEL"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(581, 69)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListBox1.Size = New System.Drawing.Size(68, 121)
        Me.ListBox1.TabIndex = 17
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(578, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 13)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Sélection noeud"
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
        'Dx
        '
        Me.Dx.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Dx.HeaderText = "Dx (mm)"
        Me.Dx.Name = "Dx"
        Me.Dx.ReadOnly = True
        Me.Dx.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Dx.Width = 70
        '
        'Dy
        '
        Me.Dy.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Dy.HeaderText = "Dy (mm)"
        Me.Dy.Name = "Dy"
        Me.Dy.ReadOnly = True
        Me.Dy.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Dy.Width = 70
        '
        'Dz
        '
        Me.Dz.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Dz.HeaderText = "Dz (mm)"
        Me.Dz.Name = "Dz"
        Me.Dz.ReadOnly = True
        Me.Dz.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Dz.Width = 70
        '
        'Rx
        '
        Me.Rx.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Rx.HeaderText = "Rx (rad)"
        Me.Rx.Name = "Rx"
        Me.Rx.ReadOnly = True
        Me.Rx.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Rx.Width = 69
        '
        'Ry
        '
        Me.Ry.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Ry.HeaderText = "Ry (rad)"
        Me.Ry.Name = "Ry"
        Me.Ry.ReadOnly = True
        Me.Ry.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Ry.Width = 69
        '
        'Rz
        '
        Me.Rz.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Rz.HeaderText = "Rz (rad)"
        Me.Rz.Name = "Rz"
        Me.Rz.ReadOnly = True
        Me.Rz.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Rz.Width = 69
        '
        'Résultats_Déplacements
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(707, 563)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Tableau_résultats_déplacements)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "Résultats_Déplacements"
        Me.Text = "Résultats_Déplacements"
        CType(Me.Tableau_résultats_déplacements, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Tableau_résultats_déplacements As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Noeud As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Cas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Dx As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Dy As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Dz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rx As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ry As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rz As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
