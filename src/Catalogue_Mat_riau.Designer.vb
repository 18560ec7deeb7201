<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Catalogue_Matériau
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.nom = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.young = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.volumique = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.poisson = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.elastique = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.rupture = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.admissible = New System.Windows.Forms.TextBox
        Me.aide = New System.Windows.Forms.PictureBox
        Me.Modifier = New System.Windows.Forms.Button
        Me.Supprimer = New System.Windows.Forms.Button
        Me.nouveau = New System.Windows.Forms.Button
        Me.fermer = New System.Windows.Forms.Button
        CType(Me.aide, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 37)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Matériaux"
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(80, 12)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(180, 212)
        Me.ListBox1.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(290, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(22, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Nom"
        '
        'nom
        '
        Me.nom.Location = New System.Drawing.Point(490, 12)
        Me.nom.Name = "nom"
        Me.nom.Size = New System.Drawing.Size(150, 20)
        Me.nom.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(290, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(136, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Module d'Young E (MPa)"
        '
        'young
        '
        Me.young.Location = New System.Drawing.Point(490, 42)
        Me.young.Name = "young"
        Me.young.Size = New System.Drawing.Size(100, 20)
        Me.young.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(290, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(142, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Masse volumique (kg/m3)"
        '
        'volumique
        '
        Me.volumique.Location = New System.Drawing.Point(490, 72)
        Me.volumique.Name = "volumique"
        Me.volumique.Size = New System.Drawing.Size(100, 20)
        Me.volumique.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(290, 105)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(136, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Coefficient de Poisson"
        '
        'poisson
        '
        Me.poisson.Location = New System.Drawing.Point(490, 102)
        Me.poisson.Name = "poisson"
        Me.poisson.Size = New System.Drawing.Size(100, 20)
        Me.poisson.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(290, 135)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(154, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Limite élastique Re (MPa)"
        '
        'elastique
        '
        Me.elastique.Location = New System.Drawing.Point(490, 132)
        Me.elastique.Name = "elastique"
        Me.elastique.Size = New System.Drawing.Size(100, 20)
        Me.elastique.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(290, 165)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(196, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Résistance à la rupture Rm (MPa)"
        '
        'rupture
        '
        Me.rupture.Location = New System.Drawing.Point(490, 162)
        Me.rupture.Name = "rupture"
        Me.rupture.Size = New System.Drawing.Size(100, 20)
        Me.rupture.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(290, 195)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(166, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Contrainte admissible (MPa)"
        '
        'admissible
        '
        Me.admissible.Location = New System.Drawing.Point(490, 192)
        Me.admissible.Name = "admissible"
        Me.admissible.Size = New System.Drawing.Size(100, 20)
        Me.admissible.TabIndex = 15
        '
        'aide
        '
        Me.aide.Image = My.Resources.Resources.aide2
        Me.aide.Location = New System.Drawing.Point(600, 132)
        Me.aide.Name = "aide"
        Me.aide.Size = New System.Drawing.Size(18, 20)
        Me.aide.TabIndex = 16
        Me.aide.TabStop = False
        '
        'Modifier
        '
        Me.Modifier.Location = New System.Drawing.Point(90, 240)
        Me.Modifier.Name = "Modifier"
        Me.Modifier.Size = New System.Drawing.Size(120, 23)
        Me.Modifier.TabIndex = 17
        Me.Modifier.Text = "Modifier"
        Me.Modifier.UseVisualStyleBackColor = True
        '
        'Supprimer
        '
        Me.Supprimer.Location = New System.Drawing.Point(230, 240)
        Me.Supprimer.Name = "Supprimer"
        Me.Supprimer.Size = New System.Drawing.Size(120, 23)
        Me.Supprimer.TabIndex = 18
        Me.Supprimer.Text = "Supprimer"
        Me.Supprimer.UseVisualStyleBackColor = True
        '
        'nouveau
        '
        Me.nouveau.Location = New System.Drawing.Point(370, 240)
        Me.nouveau.Name = "nouveau"
        Me.nouveau.Size = New System.Drawing.Size(120, 23)
        Me.nouveau.TabIndex = 19
        Me.nouveau.Text = "Nouveau matériau"
        Me.nouveau.UseVisualStyleBackColor = True
        '
        'fermer
        '
        Me.fermer.Location = New System.Drawing.Point(510, 240)
        Me.fermer.Name = "fermer"
        Me.fermer.Size = New System.Drawing.Size(120, 23)
        Me.fermer.TabIndex = 20
        Me.fermer.Text = "Fermer"
        Me.fermer.UseVisualStyleBackColor = True
        '
        'Catalogue_Matériau
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(670, 280)
        Me.Controls.Add(Me.fermer)
        Me.Controls.Add(Me.nouveau)
        Me.Controls.Add(Me.Supprimer)
        Me.Controls.Add(Me.Modifier)
        Me.Controls.Add(Me.aide)
        Me.Controls.Add(Me.admissible)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.rupture)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.elastique)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.poisson)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.volumique)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.young)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.nom)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Catalogue_Matériau"
        Me.Text = "Catalogue_Matériau"
        CType(Me.aide, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents nom As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents young As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents volumique As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents poisson As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents elastique As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents rupture As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents admissible As System.Windows.Forms.TextBox
    Friend WithEvents aide As System.Windows.Forms.PictureBox
    Friend WithEvents Modifier As System.Windows.Forms.Button
    Friend WithEvents Supprimer As System.Windows.Forms.Button
    Friend WithEvents nouveau As System.Windows.Forms.Button
    Friend WithEvents fermer As System.Windows.Forms.Button
End Class
