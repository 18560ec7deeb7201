<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Catalogue_Profilé_nouveau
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.val_h = New System.Windows.Forms.TextBox
        Me.val_b = New System.Windows.Forms.TextBox
        Me.val_tw = New System.Windows.Forms.TextBox
        Me.val_tf = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.val_ax = New System.Windows.Forms.TextBox
        Me.val_it = New System.Windows.Forms.TextBox
        Me.val_iy = New System.Windows.Forms.TextBox
        Me.val_iz = New System.Windows.Forms.TextBox
        Me.val_wfy = New System.Windows.Forms.TextBox
        Me.val_wfz = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label19 = New System.Windows.Forms.Label
        Me.val_d = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Bouton_fermer = New System.Windows.Forms.Button
        Me.Label21 = New System.Windows.Forms.Label
        Me.nom = New System.Windows.Forms.TextBox
        Me.té_mini = New System.Windows.Forms.PictureBox
        Me.moisee_mini = New System.Windows.Forms.PictureBox
        Me.RECplein_mini = New System.Windows.Forms.PictureBox
        Me.RECcreux_mini = New System.Windows.Forms.PictureBox
        Me.rond_mini = New System.Windows.Forms.PictureBox
        Me.H_mini = New System.Windows.Forms.PictureBox
        Me.U_mini = New System.Windows.Forms.PictureBox
        Me.corniere_mini = New System.Windows.Forms.PictureBox
        Me.Label22 = New System.Windows.Forms.Label
        CType(Me.té_mini, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.moisee_mini, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RECplein_mini, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RECcreux_mini, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rond_mini, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.H_mini, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.U_mini, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.corniere_mini, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Type de profilé"
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Items.AddRange(New Object() {"Cornière", "U", "H", "Tube creux", "REC creux", "REC plein", "Pièce moisée", "Té"})
        Me.ListBox1.Location = New System.Drawing.Point(15, 48)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(83, 121)
        Me.ListBox1.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 254)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(25, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "h = "
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 278)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(25, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "b = "
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 302)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "tw (ame) = "
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 330)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "tf (ailes) = "
        '
        'val_h
        '
        Me.val_h.Location = New System.Drawing.Point(77, 251)
        Me.val_h.Name = "val_h"
        Me.val_h.Size = New System.Drawing.Size(64, 20)
        Me.val_h.TabIndex = 6
        '
        'val_b
        '
        Me.val_b.Location = New System.Drawing.Point(77, 275)
        Me.val_b.Name = "val_b"
        Me.val_b.Size = New System.Drawing.Size(64, 20)
        Me.val_b.TabIndex = 7
        '
        'val_tw
        '
        Me.val_tw.Location = New System.Drawing.Point(77, 299)
        Me.val_tw.Name = "val_tw"
        Me.val_tw.Size = New System.Drawing.Size(64, 20)
        Me.val_tw.TabIndex = 8
        '
        'val_tf
        '
        Me.val_tf.Location = New System.Drawing.Point(77, 327)
        Me.val_tf.Name = "val_tf"
        Me.val_tf.Size = New System.Drawing.Size(64, 20)
        Me.val_tf.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(147, 254)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(23, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "mm"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(147, 278)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(23, 13)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "mm"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(147, 302)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(23, 13)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "mm"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(147, 330)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(23, 13)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "mm"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(201, 220)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(57, 13)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "Ax (aire) = "
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(201, 254)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(25, 13)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "It = "
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(201, 278)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(27, 13)
        Me.Label12.TabIndex = 16
        Me.Label12.Text = "Iy = "
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(201, 302)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(27, 13)
        Me.Label13.TabIndex = 17
        Me.Label13.Text = "Iz = "
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(201, 330)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(38, 13)
        Me.Label14.TabIndex = 18
        Me.Label14.Text = "Wfy = "
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(201, 356)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(38, 13)
        Me.Label15.TabIndex = 19
        Me.Label15.Text = "Wfz = "
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(333, 254)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(27, 13)
        Me.Label27.TabIndex = 49
        Me.Label27.Text = "cm4"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(334, 278)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(27, 13)
        Me.Label16.TabIndex = 50
        Me.Label16.Text = "cm4"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(334, 302)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(27, 13)
        Me.Label17.TabIndex = 51
        Me.Label17.Text = "cm4"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(333, 330)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(27, 13)
        Me.Label28.TabIndex = 52
        Me.Label28.Text = "cm3"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(333, 356)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(27, 13)
        Me.Label18.TabIndex = 53
        Me.Label18.Text = "cm3"
        '
        'val_ax
        '
        Me.val_ax.Location = New System.Drawing.Point(264, 217)
        Me.val_ax.Name = "val_ax"
        Me.val_ax.Size = New System.Drawing.Size(64, 20)
        Me.val_ax.TabIndex = 11
        '
        'val_it
        '
        Me.val_it.Location = New System.Drawing.Point(264, 251)
        Me.val_it.Name = "val_it"
        Me.val_it.Size = New System.Drawing.Size(64, 20)
        Me.val_it.TabIndex = 12
        '
        'val_iy
        '
        Me.val_iy.Location = New System.Drawing.Point(264, 275)
        Me.val_iy.Name = "val_iy"
        Me.val_iy.Size = New System.Drawing.Size(64, 20)
        Me.val_iy.TabIndex = 13
        '
        'val_iz
        '
        Me.val_iz.Location = New System.Drawing.Point(264, 299)
        Me.val_iz.Name = "val_iz"
        Me.val_iz.Size = New System.Drawing.Size(64, 20)
        Me.val_iz.TabIndex = 14
        '
        'val_wfy
        '
        Me.val_wfy.Location = New System.Drawing.Point(263, 327)
        Me.val_wfy.Name = "val_wfy"
        Me.val_wfy.Size = New System.Drawing.Size(64, 20)
        Me.val_wfy.TabIndex = 15
        '
        'val_wfz
        '
        Me.val_wfz.Location = New System.Drawing.Point(263, 353)
        Me.val_wfz.Name = "val_wfz"
        Me.val_wfz.Size = New System.Drawing.Size(64, 20)
        Me.val_wfz.TabIndex = 16
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(334, 220)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(26, 13)
        Me.Label32.TabIndex = 60
        Me.Label32.Text = "mm²"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(291, 414)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 61
        Me.Button1.Text = "Créer"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(12, 356)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(25, 13)
        Me.Label19.TabIndex = 62
        Me.Label19.Text = "d = "
        '
        'val_d
        '
        Me.val_d.Location = New System.Drawing.Point(77, 353)
        Me.val_d.Name = "val_d"
        Me.val_d.Size = New System.Drawing.Size(64, 20)
        Me.val_d.TabIndex = 10
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(147, 356)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(23, 13)
        Me.Label20.TabIndex = 64
        Me.Label20.Text = "mm"
        '
        'Bouton_fermer
        '
        Me.Bouton_fermer.Location = New System.Drawing.Point(291, 443)
        Me.Bouton_fermer.Name = "Bouton_fermer"
        Me.Bouton_fermer.Size = New System.Drawing.Size(75, 23)
        Me.Bouton_fermer.TabIndex = 65
        Me.Bouton_fermer.Text = "Fermer"
        Me.Bouton_fermer.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(12, 220)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(29, 13)
        Me.Label21.TabIndex = 66
        Me.Label21.Text = "Nom"
        '
        'nom
        '
        Me.nom.Location = New System.Drawing.Point(77, 217)
        Me.nom.Name = "nom"
        Me.nom.Size = New System.Drawing.Size(74, 20)
        Me.nom.TabIndex = 67
        '
        'té_mini
        '
        Me.té_mini.Image = My.Resources.Resources.T_mini
        Me.té_mini.Location = New System.Drawing.Point(193, 6)
        Me.té_mini.Name = "té_mini"
        Me.té_mini.Size = New System.Drawing.Size(153, 130)
        Me.té_mini.TabIndex = 75
        Me.té_mini.TabStop = False
        '
        'moisee_mini
        '
        Me.moisee_mini.Image = My.Resources.Resources.moisee_mini
        Me.moisee_mini.Location = New System.Drawing.Point(193, 6)
        Me.moisee_mini.Name = "moisee_mini"
        Me.moisee_mini.Size = New System.Drawing.Size(142, 111)
        Me.moisee_mini.TabIndex = 74
        Me.moisee_mini.TabStop = False
        '
        'RECplein_mini
        '
        Me.RECplein_mini.Image = My.Resources.Resources.RECplein_mini
        Me.RECplein_mini.Location = New System.Drawing.Point(193, 6)
        Me.RECplein_mini.Name = "RECplein_mini"
        Me.RECplein_mini.Size = New System.Drawing.Size(93, 99)
        Me.RECplein_mini.TabIndex = 73
        Me.RECplein_mini.TabStop = False
        '
        'RECcreux_mini
        '
        Me.RECcreux_mini.Image = My.Resources.Resources.RECcreux_mini
        Me.RECcreux_mini.Location = New System.Drawing.Point(193, 6)
        Me.RECcreux_mini.Name = "RECcreux_mini"
        Me.RECcreux_mini.Size = New System.Drawing.Size(124, 185)
        Me.RECcreux_mini.TabIndex = 72
        Me.RECcreux_mini.TabStop = False
        '
        'rond_mini
        '
        Me.rond_mini.Image = My.Resources.Resources.rond_mini
        Me.rond_mini.Location = New System.Drawing.Point(193, 6)
        Me.rond_mini.Name = "rond_mini"
        Me.rond_mini.Size = New System.Drawing.Size(103, 89)
        Me.rond_mini.TabIndex = 71
        Me.rond_mini.TabStop = False
        '
        'H_mini
        '
        Me.H_mini.Image = My.Resources.Resources.H_mini
        Me.H_mini.Location = New System.Drawing.Point(193, 6)
        Me.H_mini.Name = "H_mini"
        Me.H_mini.Size = New System.Drawing.Size(173, 185)
        Me.H_mini.TabIndex = 70
        Me.H_mini.TabStop = False
        '
        'U_mini
        '
        Me.U_mini.Image = My.Resources.Resources.U_mini
        Me.U_mini.Location = New System.Drawing.Point(193, 6)
        Me.U_mini.Name = "U_mini"
        Me.U_mini.Size = New System.Drawing.Size(111, 199)
        Me.U_mini.TabIndex = 69
        Me.U_mini.TabStop = False
        '
        'corniere_mini
        '
        Me.corniere_mini.Image = My.Resources.Resources.corniere_mini
        Me.corniere_mini.Location = New System.Drawing.Point(193, 6)
        Me.corniere_mini.Name = "corniere_mini"
        Me.corniere_mini.Size = New System.Drawing.Size(153, 185)
        Me.corniere_mini.TabIndex = 68
        Me.corniere_mini.TabStop = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(0, 426)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(269, 26)
        Me.Label22.TabIndex = 76
        Me.Label22.Text = "Les champs à droite sont soit calculés à partir des " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "valeurs à gauche, soit rentrés par l'utilisate" & _
            "ur (cf OTUA)."
        '
        'Catalogue_Profilé_nouveau
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(378, 478)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.té_mini)
        Me.Controls.Add(Me.moisee_mini)
        Me.Controls.Add(Me.RECplein_mini)
        Me.Controls.Add(Me.RECcreux_mini)
        Me.Controls.Add(Me.rond_mini)
        Me.Controls.Add(Me.H_mini)
        Me.Controls.Add(Me.U_mini)
        Me.Controls.Add(Me.corniere_mini)
        Me.Controls.Add(Me.nom)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Bouton_fermer)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.val_d)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label32)
        Me.Controls.Add(Me.val_wfz)
        Me.Controls.Add(Me.val_wfy)
        Me.Controls.Add(Me.val_iz)
        Me.Controls.Add(Me.val_iy)
        Me.Controls.Add(Me.val_it)
        Me.Controls.Add(Me.val_ax)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.val_tf)
        Me.Controls.Add(Me.val_tw)
        Me.Controls.Add(Me.val_b)
        Me.Controls.Add(Me.val_h)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Catalogue_Profilé_nouveau"
        Me.Text = "Catalogue_Profilé_nouveau"
        CType(Me.té_mini, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.moisee_mini, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RECplein_mini, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RECcreux_mini, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rond_mini, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.H_mini, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.U_mini, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.corniere_mini, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents val_h As System.Windows.Forms.TextBox
    Friend WithEvents val_b As System.Windows.Forms.TextBox
    Friend WithEvents val_tw As System.Windows.Forms.TextBox
    Friend WithEvents val_tf As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents val_ax As System.Windows.Forms.TextBox
    Friend WithEvents val_it As System.Windows.Forms.TextBox
    Friend WithEvents val_iy As System.Windows.Forms.TextBox
    Friend WithEvents val_iz As System.Windows.Forms.TextBox
    Friend WithEvents val_wfy As System.Windows.Forms.TextBox
    Friend WithEvents val_wfz As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents val_d As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Bouton_fermer As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents nom As System.Windows.Forms.TextBox
    Friend WithEvents corniere_mini As System.Windows.Forms.PictureBox
    Friend WithEvents U_mini As System.Windows.Forms.PictureBox
    Friend WithEvents H_mini As System.Windows.Forms.PictureBox
    Friend WithEvents rond_mini As System.Windows.Forms.PictureBox
    Friend WithEvents RECcreux_mini As System.Windows.Forms.PictureBox
    Friend WithEvents RECplein_mini As System.Windows.Forms.PictureBox
    Friend WithEvents moisee_mini As System.Windows.Forms.PictureBox
    Friend WithEvents té_mini As System.Windows.Forms.PictureBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
End Class
