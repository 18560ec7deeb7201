<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Aide_caracteristiques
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
        Me.Bouton_H = New System.Windows.Forms.Button()
        Me.Bouton_U = New System.Windows.Forms.Button()
        Me.Bouton_RECcreux = New System.Windows.Forms.Button()
        Me.Bouton_rond = New System.Windows.Forms.Button()
        Me.Bouton_RECplein = New System.Windows.Forms.Button()
        Me.Bouton_corniere = New System.Windows.Forms.Button()
        Me.Fermer = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Bouton_T = New System.Windows.Forms.Button()
        Me.Bouton_moisé = New System.Windows.Forms.Button()
        Me.moisee = New System.Windows.Forms.PictureBox()
        Me.T = New System.Windows.Forms.PictureBox()
        Me.U = New System.Windows.Forms.PictureBox()
        Me.rond = New System.Windows.Forms.PictureBox()
        Me.rec_creux = New System.Windows.Forms.PictureBox()
        Me.rec_plein = New System.Windows.Forms.PictureBox()
        Me.H = New System.Windows.Forms.PictureBox()
        Me.corniere = New System.Windows.Forms.PictureBox()
        CType(Me.moisee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.T, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.U, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rond, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rec_creux, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rec_plein, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.H, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.corniere, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Bouton_H
        '
        Me.Bouton_H.Location = New System.Drawing.Point(749, 23)
        Me.Bouton_H.Name = "Bouton_H"
        Me.Bouton_H.Size = New System.Drawing.Size(75, 23)
        Me.Bouton_H.TabIndex = 6
        Me.Bouton_H.Text = "H"
        Me.Bouton_H.UseVisualStyleBackColor = True
        '
        'Bouton_U
        '
        Me.Bouton_U.Location = New System.Drawing.Point(749, 68)
        Me.Bouton_U.Name = "Bouton_U"
        Me.Bouton_U.Size = New System.Drawing.Size(75, 23)
        Me.Bouton_U.TabIndex = 7
        Me.Bouton_U.Text = "U"
        Me.Bouton_U.UseVisualStyleBackColor = True
        '
        'Bouton_RECcreux
        '
        Me.Bouton_RECcreux.Location = New System.Drawing.Point(749, 116)
        Me.Bouton_RECcreux.Name = "Bouton_RECcreux"
        Me.Bouton_RECcreux.Size = New System.Drawing.Size(75, 23)
        Me.Bouton_RECcreux.TabIndex = 8
        Me.Bouton_RECcreux.Text = "REC creux"
        Me.Bouton_RECcreux.UseVisualStyleBackColor = True
        '
        'Bouton_rond
        '
        Me.Bouton_rond.Location = New System.Drawing.Point(749, 210)
        Me.Bouton_rond.Name = "Bouton_rond"
        Me.Bouton_rond.Size = New System.Drawing.Size(75, 23)
        Me.Bouton_rond.TabIndex = 9
        Me.Bouton_rond.Text = "Rond"
        Me.Bouton_rond.UseVisualStyleBackColor = True
        '
        'Bouton_RECplein
        '
        Me.Bouton_RECplein.Location = New System.Drawing.Point(749, 161)
        Me.Bouton_RECplein.Name = "Bouton_RECplein"
        Me.Bouton_RECplein.Size = New System.Drawing.Size(75, 23)
        Me.Bouton_RECplein.TabIndex = 10
        Me.Bouton_RECplein.Text = "REC plein"
        Me.Bouton_RECplein.UseVisualStyleBackColor = True
        '
        'Bouton_corniere
        '
        Me.Bouton_corniere.Location = New System.Drawing.Point(749, 257)
        Me.Bouton_corniere.Name = "Bouton_corniere"
        Me.Bouton_corniere.Size = New System.Drawing.Size(75, 23)
        Me.Bouton_corniere.TabIndex = 11
        Me.Bouton_corniere.Text = "Cornière"
        Me.Bouton_corniere.UseVisualStyleBackColor = True
        '
        'Fermer
        '
        Me.Fermer.Location = New System.Drawing.Point(749, 406)
        Me.Fermer.Name = "Fermer"
        Me.Fermer.Size = New System.Drawing.Size(75, 23)
        Me.Fermer.TabIndex = 12
        Me.Fermer.Text = "Fermer"
        Me.Fermer.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(164, 210)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(458, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Choisir un profilé pour faire apparaître les formules de calculs de ses différent" & _
            "es caractéristiques."
        '
        'Bouton_T
        '
        Me.Bouton_T.Location = New System.Drawing.Point(749, 308)
        Me.Bouton_T.Name = "Bouton_T"
        Me.Bouton_T.Size = New System.Drawing.Size(75, 23)
        Me.Bouton_T.TabIndex = 15
        Me.Bouton_T.Text = "T"
        Me.Bouton_T.UseVisualStyleBackColor = True
        '
        'Bouton_moisé
        '
        Me.Bouton_moisé.Location = New System.Drawing.Point(749, 354)
        Me.Bouton_moisé.Name = "Bouton_moisé"
        Me.Bouton_moisé.Size = New System.Drawing.Size(75, 23)
        Me.Bouton_moisé.TabIndex = 16
        Me.Bouton_moisé.Text = "Moisé"
        Me.Bouton_moisé.UseVisualStyleBackColor = True
        '
        'moisee
        '
        Me.moisee.Image = Global.Garsavik.My.Resources.Resources.caracteristiques_moisee1
        Me.moisee.Location = New System.Drawing.Point(12, 12)
        Me.moisee.Name = "moisee"
        Me.moisee.Size = New System.Drawing.Size(718, 402)
        Me.moisee.TabIndex = 17
        Me.moisee.TabStop = False
        '
        'T
        '
        Me.T.Image = Global.Garsavik.My.Resources.Resources.caracteristiques_T2
        Me.T.Location = New System.Drawing.Point(12, 12)
        Me.T.Name = "T"
        Me.T.Size = New System.Drawing.Size(639, 299)
        Me.T.TabIndex = 14
        Me.T.TabStop = False
        '
        'U
        '
        Me.U.Image = Global.Garsavik.My.Resources.Resources.caracteristiques_U
        Me.U.Location = New System.Drawing.Point(12, 12)
        Me.U.Name = "U"
        Me.U.Size = New System.Drawing.Size(484, 365)
        Me.U.TabIndex = 5
        Me.U.TabStop = False
        '
        'rond
        '
        Me.rond.Image = Global.Garsavik.My.Resources.Resources.caracteristiques_rond
        Me.rond.Location = New System.Drawing.Point(12, 12)
        Me.rond.Name = "rond"
        Me.rond.Size = New System.Drawing.Size(590, 350)
        Me.rond.TabIndex = 4
        Me.rond.TabStop = False
        '
        'rec_creux
        '
        Me.rec_creux.Image = Global.Garsavik.My.Resources.Resources.caracteristiques_rec
        Me.rec_creux.Location = New System.Drawing.Point(12, 12)
        Me.rec_creux.Name = "rec_creux"
        Me.rec_creux.Size = New System.Drawing.Size(657, 382)
        Me.rec_creux.TabIndex = 3
        Me.rec_creux.TabStop = False
        '
        'rec_plein
        '
        Me.rec_plein.Image = Global.Garsavik.My.Resources.Resources.caracteristiques_plat
        Me.rec_plein.Location = New System.Drawing.Point(12, 12)
        Me.rec_plein.Name = "rec_plein"
        Me.rec_plein.Size = New System.Drawing.Size(694, 417)
        Me.rec_plein.TabIndex = 2
        Me.rec_plein.TabStop = False
        '
        'H
        '
        Me.H.Image = Global.Garsavik.My.Resources.Resources.caracteristiques_H
        Me.H.Location = New System.Drawing.Point(12, 12)
        Me.H.Name = "H"
        Me.H.Size = New System.Drawing.Size(580, 350)
        Me.H.TabIndex = 1
        Me.H.TabStop = False
        '
        'corniere
        '
        Me.corniere.Image = Global.Garsavik.My.Resources.Resources.caracteristiques_corniere
        Me.corniere.Location = New System.Drawing.Point(12, 12)
        Me.corniere.Name = "corniere"
        Me.corniere.Size = New System.Drawing.Size(580, 339)
        Me.corniere.TabIndex = 0
        Me.corniere.TabStop = False
        '
        'Aide_caracteristiques
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(850, 462)
        Me.Controls.Add(Me.moisee)
        Me.Controls.Add(Me.Bouton_moisé)
        Me.Controls.Add(Me.Bouton_T)
        Me.Controls.Add(Me.T)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Fermer)
        Me.Controls.Add(Me.Bouton_corniere)
        Me.Controls.Add(Me.Bouton_RECplein)
        Me.Controls.Add(Me.Bouton_rond)
        Me.Controls.Add(Me.Bouton_RECcreux)
        Me.Controls.Add(Me.Bouton_U)
        Me.Controls.Add(Me.Bouton_H)
        Me.Controls.Add(Me.U)
        Me.Controls.Add(Me.rond)
        Me.Controls.Add(Me.rec_creux)
        Me.Controls.Add(Me.rec_plein)
        Me.Controls.Add(Me.H)
        Me.Controls.Add(Me.corniere)
        Me.Name = "Aide_caracteristiques"
        Me.Text = "Aide_caracteristiques"
        CType(Me.moisee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.T, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.U, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rond, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rec_creux, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rec_plein, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.H, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.corniere, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents corniere As System.Windows.Forms.PictureBox
    Friend WithEvents H As System.Windows.Forms.PictureBox
    Friend WithEvents rec_plein As System.Windows.Forms.PictureBox
    Friend WithEvents rec_creux As System.Windows.Forms.PictureBox
    Friend WithEvents rond As System.Windows.Forms.PictureBox
    Friend WithEvents U As System.Windows.Forms.PictureBox
    Friend WithEvents Bouton_H As System.Windows.Forms.Button
    Friend WithEvents Bouton_U As System.Windows.Forms.Button
    Friend WithEvents Bouton_RECcreux As System.Windows.Forms.Button
    Friend WithEvents Bouton_rond As System.Windows.Forms.Button
    Friend WithEvents Bouton_RECplein As System.Windows.Forms.Button
    Friend WithEvents Bouton_corniere As System.Windows.Forms.Button
    Friend WithEvents Fermer As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents T As System.Windows.Forms.PictureBox
    Friend WithEvents Bouton_T As System.Windows.Forms.Button
    Friend WithEvents Bouton_moisé As System.Windows.Forms.Button
    Friend WithEvents moisee As System.Windows.Forms.PictureBox
End Class
