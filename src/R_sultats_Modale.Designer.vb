<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Résultats_Modale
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Tableau_résultats_modale = New System.Windows.Forms.DataGridView()
        Me.Mode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Fréquence = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        CType(Me.Tableau_résultats_modale, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Tableau_résultats_modale
        '
        Me.Tableau_résultats_modale.AllowUserToAddRows = False
        Me.Tableau_résultats_modale.AllowUserToDeleteRows = False
        Me.Tableau_résultats_modale.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Mode, Me.Fréquence})
        Me.Tableau_résultats_modale.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.Tableau_résultats_modale.Location = New System.Drawing.Point(12, 42)
        Me.Tableau_résultats_modale.Name = "Tableau_résultats_modale"
        Me.Tableau_résultats_modale.RowHeadersVisible = False
        Me.Tableau_résultats_modale.Size = New System.Drawing.Size(240, 300)
        Me.Tableau_résultats_modale.TabIndex = 0
        '
        'Mode
        '
        Me.Mode.HeaderText = "Mode"
        Me.Mode.Name = "Mode"
        Me.Mode.ReadOnly = True
        Me.Mode.Width = 64
        '
        'Fréquence
        '
        Me.Fréquence.HeaderText = "Fréquence (Hz)"
        Me.Fréquence.Name = "Fréquence"
        Me.Fréquence.ReadOnly = True
        Me.Fréquence.Width = 150
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(177, 350)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "Fermer"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(137, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Précision (nbre décimales)"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(156, 11)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(45, 20)
        Me.TextBox1.TabIndex = 3
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(207, 9)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(30, 23)
        Me.Button2.TabIndex = 4
        Me.Button2.Text = "OK"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Résultats_Modale
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(264, 385)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Tableau_résultats_modale)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "Résultats_Modale"
        Me.Text = "Résultats_Modale"
        CType(Me.Tableau_résultats_modale, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Tableau_résultats_modale As System.Windows.Forms.DataGridView
    Friend WithEvents Mode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Fréquence As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
End Class
