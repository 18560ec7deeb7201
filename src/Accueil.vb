' Serves as the main window of a frame-calculation program. On load it fills the screen, and if
' the doubleclic flag is set it reads the current file and opens the data and drawing forms. It
' colours and labels menu items from the shared activation and activation_code strings. Nouveau,
' Ouvrir, Enregistrer and EnregistrerSous work through shared flags: changement_donnees (unsaved
' edits), fichier_existant (a calculation is loaded) and ouverture_fichier (chemin_fichier is a
' usable save target). They call the forms Données_définition and Graphique in a fixed order:
' close the data, reset the drawing, read or write, redisplay, then centre. Two folder choices are
' saved together in repertoire.txt, and the remaining menu items only open other forms.
Partial Public Class Accueil
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The WithEvents declaration is what lets a Handles clause below attach to a menu item. Of
    ''' this list, only CharpenteEC1, BoisEC5ToolStripMenuItem and AcierEC3ToolStripMenuItem get
    ''' click handlers here, and TuyauterieToolStripMenuItem is only relabelled and recoloured.
    ''' </summary>
    Friend WithEvents PlanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NoeudsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BarresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgressBar_Calcul As System.Windows.Forms.ProgressBar
    Friend WithEvents Label_info_calcul As System.Windows.Forms.Label
    Friend WithEvents ToolStripMenuItem75 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem76 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem77 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem78 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem79 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem80 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem81 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem82 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem83 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CharpenteEC1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CodesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TuyauterieToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VérificationDePannesàVenirToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BoisEC5ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AcierEC3ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    'genere le clique de la feuille
    Private Sub Accueil_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        '--------------------------------------------
        ' Prend le focus x
        '--------------------------------------------
        Me.Focus()
    End Sub

    ''' <summary>
    ''' Runs every setup step once when the form first loads, and the last step is reading the saved
    ''' colours.
    ''' </summary>
    Public Sub Accueil_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '--------------------------------------------
        ' initialise les paramétres du formulaire
        '--------------------------------------------
        Me.Left = 0
        Me.Top = 0
        ' Bounds is the whole primary screen, not its working area, so the window may reach under
        ' the taskbar.
        Me.Width = My.Computer.Screen.Bounds.Width
        Me.Height = My.Computer.Screen.Bounds.Height
        ' When doubleclic is set, the same read, display and centre sequence used by Ouvrir_Click
        ' runs straight away, without showing a dialog.
        If doubleclic Then
            lecture_fichier()
            affichage()
            Centrer_formulaire()
        End If
        ' IIf returns Object, which is converted to Boolean here: Qualif is visible only when
        ' activation equals "moi".
        Me.Qualif.Visible = IIf(activation <> "moi", False, True)
        Me.Label_Version.Text = version & "   " & activation
        ' Right-aligns the version label 16 pixels from the form edge and places the progress bar
        ' and its label just to its left. For example, a width of 1920 and a label of 200 give a
        ' label Left of 1704, and a 100-wide bar then starts at 1604.
        Me.Label_Version.Left = Me.Width - Me.Label_Version.Width - 16
        Me.ProgressBar_Calcul.Left = Me.Label_Version.Left - Me.ProgressBar_Calcul.Width
        Me.Label_info_calcul.Left = Me.ProgressBar_Calcul.Left
        If activation = "internet" Then
            Me.TuyauterieToolStripMenuItem.Visible = False
            Me.ChevillesToolStripMenuItem.Visible = False
        End If
        ' This test is the reverse of the one above, so exactly one of the two blocks runs for any
        ' activation value.
        If activation <> "internet" Then
            Me.TuyauterieToolStripMenuItem.Visible = True
            Me.ChevillesToolStripMenuItem.Visible = True
        End If

        ' Only the three listed values change the item. Any other activation_code leaves the text
        ' and colour set by the designer.
        If activation_code = "aucun" Then
            Me.TuyauterieToolStripMenuItem.Text = "Code désactivé"
            Me.TuyauterieToolStripMenuItem.BackColor = Color.Red
        End If
        If activation_code = "RCC-M" Then
            Me.TuyauterieToolStripMenuItem.Text = "RCC-M activé"
            Me.TuyauterieToolStripMenuItem.BackColor = Color.GreenYellow
        End If
        If activation_code = "CODETI" Then
            Me.TuyauterieToolStripMenuItem.Text = "CODETI activé"
            Me.TuyauterieToolStripMenuItem.BackColor = Color.GreenYellow
        End If

        Personnalisation_couleurs.lecture_couleur()
    End Sub

    Private Sub Nouveau_Click(ByVal Sender As Object, ByVal E As EventArgs) Handles Nouveau.Click
        '--------------------------------------------
        ' initialise une nouveau calcul
        '--------------------------------------------
        If Not changement_donnees Then
            ' With no unsaved changes, only the data form is closed. Graphique is not reset or
            ' closed on this path.
            Données_définition.fermeture()
        Else
            Dim BoiteMessage As DialogResult = CType(MsgBox("Voulez-vous vraiment fermer sans sauvegarder ?", MsgBoxStyle.YesNo, "Confirmation de fermeture"), DialogResult)
            ' Anything other than Yes leaves the current calculation untouched.
            If BoiteMessage <> DialogResult.Yes Then
                Exit Sub
            Else
                Données_définition.fermeture()
                Graphique.Reset_Variable()
                Graphique.Close()
            End If
        End If
        ' encours_modif stays True while the display is rebuilt and changement_donnees is cleared,
        ' and drops back to False only after centring.
        encours_modif = True
        Graphique.Clear()
        Call affichage()
        changement_donnees = False
        Centrer_formulaire()
        encours_modif = False
        ' The bar list is refreshed last, after the display and centring steps.
        Données_définition.maj_liste_barres()
    End Sub

    Private Sub CharpenteEC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CharpenteEC1.Click
        '--------------------------------------------
        ' Création d'une charpente EC1
        '--------------------------------------------
        Charpente_form01.Show()
    End Sub

    Private Sub Ouvrir_Click(ByVal Sender As Object, ByVal E As EventArgs) Handles Ouvrir.Click
        '--------------------------------------------
        ' Gestion du menu ouvrir
        '--------------------------------------------
        If changement_donnees Then
            Dim BoiteMessage As DialogResult = CType(MsgBox("Voulez-vous vraiment fermer sans sauvegarder ?", MsgBoxStyle.YesNo, "Confirmation de fermeture"), DialogResult)
            If BoiteMessage = DialogResult.Yes Then
                Données_définition.fermeture()
            Else
                Exit Sub
            End If
        End If
        'Parametres de la fenetre open
        OpenFileDialog1.DefaultExt = ".flm"
        OpenFileDialog1.AddExtension = True
        OpenFileDialog1.FileName = "Calcul"
        OpenFileDialog1.InitialDirectory = repertoire_fichier
        OpenFileDialog1.Filter = "Fichiers Garsavik (*.flm)|*.flm"
        ' The drawing loop is stopped before the dialog opens. Every path from here reaches
        ' Lancer_Boucle at the end, whether the dialog is confirmed or cancelled.
        Graphique.Arreter_Boucle()
        Dim reponse As DialogResult
        reponse = OpenFileDialog1.ShowDialog() 'ouvre la fenetre open
        ' Lets pending window messages, such as the repaint left by the closed dialog, run before
        ' the file is loaded.
        Application.DoEvents()
        If reponse = Windows.Forms.DialogResult.OK Then 'clique sur ouverture
            'renitialise la feuille graphique
            Données_définition.fermeture()
            Graphique.Reset_Variable()
            Graphique.Close()
            encours_modif = True
            ' chemin_fichier is assigned before lecture_fichier, which takes no argument.
            chemin_fichier = OpenFileDialog1.FileName 'chemin du fichier flm
            'lance la lecture du fichier de calcul
            lecture_fichier()
            'affiche le formulaire graphique et position des formulaires de saisie
            affichage()
            ' The same labelling as in Accueil_Load is repeated after reading, so the menu matches
            ' activation_code as it stands once the file is loaded.
            If activation_code = "aucun" Then
                Me.TuyauterieToolStripMenuItem.Text = "Code désactivé"
                Me.TuyauterieToolStripMenuItem.BackColor = Color.Red
            End If
            If activation_code = "RCC-M" Then
                Me.TuyauterieToolStripMenuItem.Text = "RCC-M activé"
                Me.TuyauterieToolStripMenuItem.BackColor = Color.GreenYellow
            End If
            If activation_code = "CODETI" Then
                Me.TuyauterieToolStripMenuItem.Text = "CODETI activé"
                Me.TuyauterieToolStripMenuItem.BackColor = Color.GreenYellow
            End If

            ' Cleared after reading and display, so the freshly opened calculation counts as
            ' unmodified.
            changement_donnees = False
            'affiche les donnees du fichier de calcul
            Graphique.Clear()
            'place le formulaire en position centrale de la feuille graphique
            Centrer_formulaire()
            encours_modif = False
            Données_définition.maj_liste_barres()
        End If
        'relance le tace des dessins et des textes
        Graphique.Lancer_Boucle()
    End Sub

    ''' <summary>
    ''' Shared by Accueil_Load, Nouveau_Click and Ouvrir_Click to bring up the drawing form and the
    ''' data form.
    ''' </summary>
    Private Sub affichage()
        '--------------------------------------------
        ' Affichage du formulaire graphique et position des formulaires de saisie
        '--------------------------------------------
        Données_définition.MdiParent = Me 'affiche le formulaire definitions de donnees
        afficher_formulaire_graphique() 'affiche le formulaire graphique
        Données_définition.Show()
    End Sub

    ''' <summary>
    ''' Saves over chemin_fichier when ouverture_fichier says it is a usable target, and otherwise
    ''' falls back to Save As.
    ''' </summary>
    Private Sub Enregistrer_Click(ByVal Sender As Object, ByVal E As EventArgs) Handles Enregistrer.Click
        '****************************************
        'ENREGISTRE DIRECTEMENT LES DONNEES
        '****************************************
        If fichier_existant Then 'donnees deja existantes donc sauvegarde
            ' The four grids (nodes, bars, loads, combinations) of Données_définition are
            ' collected before anything is written.
            noeuds_récupération(Données_définition.Tableau_noeud)
            barres_récupération(Données_définition.Tableau_barre)
            charges_récupération(Données_définition.Tableau_charge)
            combis_récupération(Données_définition.Tableau_combi)
            If ouverture_fichier Then
                ' OpenMode.Output creates the file or truncates it. enregistrement runs while
                ' channel 2 is open on it, and FileClose flushes and releases the channel.
                FileOpen(2, chemin_fichier, OpenMode.Output)
                enregistrement()
                FileClose(2)
                changement_donnees = False
            Else
                ' Falls back to Save As, which collects the four grids again before asking for a
                ' name.
                EnregistrerSous_Click(sender, e)
            End If
        Else
            MsgBox("Aucun fichier de calcul n'est ouvert.")
        End If
    End Sub

    ''' <summary>
    ''' Asks for a .flm name with an overwrite prompt. Once the write succeeds, that name becomes
    ''' the target for later plain saves.
    ''' </summary>
    Private Sub EnregistrerSous_Click(ByVal Sender As Object, ByVal E As EventArgs) Handles EnregistrerSous.Click
        '--------------------------------------------
        ' Demande un nom pour enregistrer le calcul
        '--------------------------------------------
        If fichier_existant Then
            noeuds_récupération(Données_définition.Tableau_noeud)
            barres_récupération(Données_définition.Tableau_barre)
            charges_récupération(Données_définition.Tableau_charge)
            combis_récupération(Données_définition.Tableau_combi)
            SaveFileDialog1.CreatePrompt = False
            SaveFileDialog1.OverwritePrompt = True
            SaveFileDialog1.DefaultExt = ".flm"
            SaveFileDialog1.AddExtension = True
            SaveFileDialog1.FileName = "Calcul"
            SaveFileDialog1.InitialDirectory = repertoire_fichier
            SaveFileDialog1.Filter = "Fichiers Garsavik (*.flm)|*.flm"
            Dim reponse As DialogResult
            reponse = SaveFileDialog1.ShowDialog()
            ' On cancel, nothing is written and the path and flags stay as they were.
            If reponse = Windows.Forms.DialogResult.OK Then
                FileOpen(2, SaveFileDialog1.FileName, OpenMode.Output) 'Ouvrir le fichier pour enregistrer les donnes
                enregistrement() 'enregistre toutes les donnees
                FileClose(2) 'fermer le fichier
                ' The path and ouverture_fichier are updated only after the file is closed, so a
                ' later Enregistrer_Click writes straight to this name.
                chemin_fichier = SaveFileDialog1.FileName
                ouverture_fichier = True
                changement_donnees = False
            End If
        Else
            MsgBox("Aucun fichier de calcul n'est ouvert.")
        End If
    End Sub

    Private Sub Export_note_Click(ByVal Sender As Object, ByVal E As EventArgs) Handles Export_note.Click
        '--------------------------------------------
        ' Affiche la note de calcul
        '--------------------------------------------
        If fichier_existant And calcul_effectue Then
            Sortie.Show()
        Else
            MsgBox("Aucun fichier de calcul n'est ouvert ou le calcul n'a pas été lancé.")
        End If

    End Sub

    Private Sub Conversion_Click(ByVal Sender As Object, ByVal E As EventArgs) Handles Conversion.Click
        '--------------------------------------------
        ' lance la conversion du fichier excel vers flm vers flm
        '--------------------------------------------
        conversion_excel()
    End Sub

    ''' <summary>
    ''' Stores the default folder for calculation files.
    ''' </summary>
    Private Sub Repertoire_defaut_Click(ByVal Sender As Object, ByVal E As EventArgs) Handles Repertoire_defaut.Click
        '--------------------------------------------
        ' Définie le répertoire des fichiers de calcul ou exemples de calcul
        '--------------------------------------------
        Dim reponse As DialogResult
        reponse = FolderBrowserDialog1.ShowDialog()
        If reponse = Windows.Forms.DialogResult.OK Then
            repertoire_fichier = FolderBrowserDialog1.SelectedPath
            ' repertoire.txt is rewritten in full, with the files folder on the first line and the
            ' database folder on the second. Both lines must be written on every save so the other
            ' value is kept.
            FileOpen(4, Application.StartupPath & "\repertoire.txt", OpenMode.Output) 'Ouvrir le fichier pour enregistrer les donnes
            PrintLine(4, repertoire_fichier) 'écrit dans la première ligne du fichier
            PrintLine(4, repertoire_base) 'écrit dans la seconde ligne du fichier
            FileClose(4) 'fermer le fichier
            ' Reached only after the user confirms the folder dialog.
            MsgBox("Stockage du répertoire par défaut des fichiers OK")
        End If
    End Sub

    Private Sub QuitterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuitterToolStripMenuItem.Click
        '--------------------------------------------
        ' Ferme définitivement l'application en quittant la connexion SQL
        '--------------------------------------------
        MyConnexion.Close()
        ' Application.Exit closes the open forms and raises FormClosing here with
        ' CloseReason.ApplicationExitCall, so the handler below lets the window close.
        Application.Exit()
    End Sub

    Private Sub Accueil_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '--------------------------------------------
        ' Arrête tout avant de fermer le logiciel (une seule fois : Application.Exit ferme à nouveau cette fenêtre,
        ' après ses fenêtres filles, comme Quitter)
        '--------------------------------------------
        MyConnexion.Close()
        ' A close started by the user is cancelled and turned into Application.Exit. The second
        ' FormClosing pass carries ApplicationExitCall and is allowed through.
        If e.CloseReason <> CloseReason.ApplicationExitCall Then
            e.Cancel = True
            Application.Exit()
        End If
    End Sub


    Private Sub LancementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LancementToolStripMenuItem.Click

    End Sub

    Private Sub PersonnalisationCouleursToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PersonnalisationCouleursToolStripMenuItem.Click
        '--------------------------------------------
        ' Lance la personalisation des couleurs
        '--------------------------------------------
        Personnalisation_couleurs.Show()
    End Sub

    ''' <summary>
    ''' This handler and the ones after it, down to AcierEC3ToolStripMenuItem_Click, only show
    ''' another form through its default instance, with no checks on the current calculation.
    ''' </summary>
    Private Sub Matériaux_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Matériaux.Click
        '--------------------------------------------
        ' Lance le formulaire catalogue matériau
        '--------------------------------------------
        Catalogue_Matériau.Show()
    End Sub
    Private Sub Profilés_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Profilés.Click
        '--------------------------------------------
        ' Lance le formulaire catalogue Profile
        '--------------------------------------------
        Catalogue_Profilé.Show()
    End Sub
    Private Sub AppuisToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AppuisToolStripMenuItem.Click
        '--------------------------------------------
        ' Lance le formulaire catalogue appui
        '--------------------------------------------
        Catalogue_Appuis.Show()
    End Sub
    Private Sub ChevillesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChevillesToolStripMenuItem.Click
        '--------------------------------------------
        ' Lance le formulaire catalogue chevilles
        '--------------------------------------------
        Catalogue_Chevilles.Show()
    End Sub

    ''' <summary>
    ''' Stores the database folder. It shares repertoire.txt with Repertoire_defaut_Click, using the
    ''' same two-line layout.
    ''' </summary>
    Private Sub CheminBaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheminBaseToolStripMenuItem.Click
        '--------------------------------------------
        ' Défini le chemin de la base de données
        '--------------------------------------------
        Dim reponse As DialogResult
        reponse = FolderBrowserDialog1.ShowDialog()
        If reponse = Windows.Forms.DialogResult.OK Then
            repertoire_base = FolderBrowserDialog1.SelectedPath
            ' The files folder is written back unchanged on line one so that the layout read from
            ' this file stays the same.
            FileOpen(4, Application.StartupPath & "\repertoire.txt", OpenMode.Output) 'Ouvrir le fichier pour enregistrer les donnes
            PrintLine(4, repertoire_fichier) 'écrit dans la première ligne du fichier
            PrintLine(4, repertoire_base) 'écrit dans la seconde ligne du fichier
            FileClose(4) 'fermer le fichier
            MsgBox("Stockage du répertoire de la base OK")
        End If
    End Sub

    Private Sub StatiqueToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatiqueToolStripMenuItem.Click
        '--------------------------------------------
        ' Lance le formulaire options statique
        '--------------------------------------------
        Options_Statique.Show()
    End Sub

    Private Sub ModaleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModaleToolStripMenuItem.Click
        '--------------------------------------------
        ' Lance le formulaire options modale
        '--------------------------------------------
        Options_Modale.Show()
    End Sub

    Private Sub SouduresToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SouduresToolStripMenuItem.Click
        '--------------------------------------------
        ' Lance le formulaire assemblages soudures
        '--------------------------------------------
        Assemblages_soudure.Show()
    End Sub

    Private Sub BoulonsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoulonsToolStripMenuItem.Click
        '--------------------------------------------
        ' Lance le formulaire assemblages boulons
        '--------------------------------------------
        Assemblages_boulons.Show()
    End Sub

    Private Sub BoisEC5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoisEC5ToolStripMenuItem.Click
        '--------------------------------------------
        ' Lance le formulaire verification des pannes bois
        '--------------------------------------------
        Pannes_bois.Show()
    End Sub

    Private Sub AcierEC3ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AcierEC3ToolStripMenuItem.Click
        '--------------------------------------------
        ' Lance le formulaire verification des pannes acier
        '--------------------------------------------
        Pannes_acier.Show()
    End Sub

    ''' <summary>
    ''' The result handlers below differ only in which results form they pass to affichage_resultat.
    ''' Any check or display logic lives in that shared routine.
    ''' </summary>
    Private Sub Déplacements_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Déplacements.Click
        '--------------------------------------------
        ' Lancer le formulaire de résultat
        '--------------------------------------------
        affichage_resultat(Résultats_Déplacements)
    End Sub

    Private Sub Efforts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Efforts.Click
        '--------------------------------------------
        ' Lancer le formulaire de résultat
        '--------------------------------------------
        affichage_resultat(Résultats_efforts)

    End Sub

    Private Sub Réactions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Réactions.Click
        '--------------------------------------------
        ' Lancer le formulaire de résultat
        '--------------------------------------------
        affichage_resultat(Résultats_Réactions)
    End Sub

    Private Sub Contraintes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Contraintes.Click
        '--------------------------------------------
        ' Lancer le formulaire de résultat
        '--------------------------------------------
        affichage_resultat(Résultats_Contraintes)
    End Sub
    ''' <summary>
    ''' Passes the modal-analysis results form, in the same way as the static result handlers above.
    ''' </summary>
    Private Sub AnalyseModale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnalyseModale.Click
        '--------------------------------------------
        ' Lancer le formulaire de résultat
        '--------------------------------------------
        affichage_resultat(Résultats_Modale)
    End Sub
End Class
