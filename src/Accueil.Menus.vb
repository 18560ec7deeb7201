Imports System.Windows.Forms

Imports Garsavik.Maillage
Imports Garsavik.Maya_Loader
Imports Garsavik.Ecriture_Propriétés_Box
Imports Garsavik.Initialisation_Graphique
Imports Garsavik.Réglages


Partial Public Class Accueil

#Region "Fonctions Utiles"
    ''' <summary>
    ''' Opens a results form as an MDI child of this window, or refuses with a message when nothing
    ''' has been computed yet. The modal results window is recognised only by its exact caption
    ''' "Résultats_Modale", so renaming that form's Text changes which check applies. The render
    ''' loop is paused for the whole step so the message box or new window is not drawn over.
    ''' </summary>
    Private Sub affichage_resultat(ByVal forme As Form)
        ' This call is paired with Lancer_Boucle at the end of the method. An early exit added
        ' between them, such as a Return inside the If, would leave the render loop stopped.
        Graphique.Arreter_Boucle()
        ' Both sides of Or are evaluated, so forme.Text is read even when calcul_effectue is
        ' False. A modal results form also needs analyse_modale, while every other results form
        ' needs only calcul_effectue.
        If calcul_effectue = False Or (forme.Text = "Résultats_Modale" And analyse_modale = False) Then
            ' The same message covers both refusals: no calculation has run yet, or a modal
            ' results form was asked for before any modal analysis.
            MsgBox("Le calcul n'a pas encore tourné.")
        Else
            ' Setting MdiParent before Show makes the results form open inside this window's MDI
            ' client area, the same order afficher_formulaire_graphique uses for the 3D window.
            forme.MdiParent = Me
            ' Left and Top together are the WinForms default anchor, so the form is pinned to the
            ' top-left corner of its container.
            forme.Anchor = AnchorStyles.Left Or AnchorStyles.Top
            ' Show is non-modal, so it returns at once. The render loop is restarted below while
            ' the results form stays open beside the 3D view.
            forme.Show()
        End If
        ' Runs on both branches, so the render loop always resumes whether the form was shown or
        ' refused.
        Graphique.Lancer_Boucle()
    End Sub
#End Region

#Region "Actions Fenetre"
    ''' <summary>
    ''' Keeps the version label 16 px from the right edge, with the progress bar just to its left
    ''' and the info label aligned to the bar. The order matters because each line reads the Left
    ''' value set by the line before. For example, a width of 1024, a label 100 px wide and a bar
    ''' 200 px wide give 908 and 708.
    ''' </summary>
    Private Sub Accueil_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Me.Width is the form's outer width, borders included, not its client width. The version
        ' label is placed again on every Resize, so its designer position only matters before the
        ' first resize.
        Label_Version.Left = Me.Width - Label_Version.Width - 16
        ProgressBar_Calcul.Left = Label_Version.Left - ProgressBar_Calcul.Width
        Label_info_calcul.Left = ProgressBar_Calcul.Left
    End Sub
#End Region

#Region "Action sur le menu"
    Private Sub Aide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Aide.Click
        ' Help.ShowHelp is given a web address rather than a local help file, so help opens as a
        ' page outside the application. The toolbar help button forwards here too.
        Help.ShowHelp(Me, "http://www.aide-logiciel.example")
    End Sub

    ''' <summary>
    ''' The caption is built at click time from the shared version and activation values, so it
    ''' shows whatever they hold at that moment.
    ''' </summary>
    Private Sub Copyright_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Copyright.Click
        ' The render loop is paused around the modal message box and restarted once the box is
        ' closed.
        Graphique.Arreter_Boucle()
        MsgBox("Garsavik version " + version + " " + activation + " par Jean DUPONT(contact@aide-logiciel.example) et Paul MARTIN / 2009-2011")
        ' This is reached only after the modal box is closed, so the 3D view stays frozen for
        ' exactly as long as the box is open.
        Graphique.Lancer_Boucle()
    End Sub

    ''' <summary>
    ''' The toolbar buttons forward to the menu handlers, so each action is defined in one place
    ''' only.
    ''' </summary>
    Private Sub NewToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NewToolStripButton.Click
        ' The toolbar button is passed on as sender, so the menu handler receives a
        ' ToolStripButton rather than its own menu item. Code in those handlers should not rely on
        ' sender being a menu item.
        Nouveau_Click(sender, e)
    End Sub
    Private Sub OpenToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OpenToolStripButton.Click
        Ouvrir_Click(sender, e)
    End Sub
    Private Sub SaveToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveToolStripButton.Click
        Enregistrer_Click(sender, e)
    End Sub
    Private Sub HelpToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles HelpToolStripButton.Click
        Aide_Click(sender, e)
    End Sub

    ' Menu Vue
    Private Sub CentrerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CentrerToolStripMenuItem.Click
        ' The layout is kept in a separate method so other code in this class can run it without a
        ' menu event.
        Centrer_formulaire()
    End Sub

    ''' <summary>
    ''' Places the data window on the left half and the 3D window on the right half. Both windows
    ''' are first brought back to Normal if minimised, so the bounds set below apply to a restored
    ''' window.
    ''' </summary>
    Private Sub Centrer_formulaire()
        If (Données_définition.WindowState = FormWindowState.Minimized) Then
            Données_définition.WindowState = FormWindowState.Normal
        End If
        If (Graphique.WindowState = FormWindowState.Minimized) Then
            Graphique.WindowState = FormWindowState.Normal
        End If

        ' Half the usable width, with 14 px held back and integer division. For example, a width
        ' of 1214 gives 600: the data window spans 0 to 600 and the 3D window starts at 600 with a
        ' width of 600.
        Dim forme_definition_begin As Integer = (Me.Width - 14) \ 2

        Données_définition.Left = 0
        Données_définition.Top = 0

        Données_définition.Width = forme_definition_begin
        ' The menu and toolbar heights and a further 64 px are taken off. The 3D window below uses
        ' the same formula, so both windows keep the same height.
        Données_définition.Height = Me.Height - Me.MenuStrip.Height - Me.ToolStrip.Height - 64

        ' Graphique is an MDI child of this form (see afficher_formulaire_graphique), so Top 0 is
        ' the top of the MDI client area, beneath the menu and toolbar.
        Graphique.Top = 0
        Graphique.Left = forme_definition_begin
        ' Left and Width share one value, so the 3D window ends at twice the half-width. With a
        ' width of 1215, (1215 - 14) \ 2 = 600 and the window ends at 1200, 15 px short: 14 px
        ' held back plus 1 px lost to integer division.
        Graphique.Width = forme_definition_begin
        Graphique.Height = Me.Height - Me.MenuStrip.Height - Me.ToolStrip.Height - 64

        ' Comes last, after the 3D window has its final position and size.
        Graphique.Camera_View(Graphique.eCameraView.Reset)
    End Sub

    ''' <summary>
    ''' If Show throws, the loop is stopped before the form is disposed. After that, this Graphique
    ''' instance cannot be shown again.
    ''' </summary>
    Public Sub afficher_formulaire_graphique()
        Try
            ' Given before Show: under Mono, a new MdiParent inside Load raises Load once more.
            Graphique.MdiParent = Me
            ' Show is used rather than ShowDialog, so the 3D window stays non-modal inside the MDI
            ' parent and the menus remain usable.
            Graphique.Show()
        Catch ex As Exception
            ' Only the exception message is shown. The exception type and stack trace are not
            ' kept.
            MsgBox(ex.Message)
            Graphique.Arreter_Boucle()
            Graphique.Dispose()
        End Try
    End Sub

    ' Qualif
    Private Sub Qualif_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Qualif.Click
        ' The call is qualified with the root namespace because this class also has a menu item
        ' named Qualif. Inside the class, the bare name would resolve to that menu item, not to
        ' the routine.
        Garsavik.Qualif.cas_test()
    End Sub

    ' Teste si directX a été lancé et cochage des bonnes cases
    Private Sub VueMenu_DropDownOpened(ByVal sender As Object, ByVal e As System.EventArgs) Handles VueMenu.DropDownOpened
        ' Whether the View items apply depends on Graphique.DirectX_Initialisé. It is read again
        ' each time the menu opens, so the state follows DirectX being started after launch.
        SousMenu_Activer(Graphique.DirectX_Initialisé, VueMenu)
    End Sub


    ' Police Ecriture
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' Ten font sizes are offered: 6, 8, 10, 11, 12, 14, 16, 18, 20 and 22. Each handler passes
        ' its size straight to Graphique.Police_Ecriture and then checks its own item.
        SousMenu_DecocheCase(PoliceDécritureToolStripMenuItem)
        ' The font change goes straight through Graphique. Unlike the diameter, symbol and peg
        ' groups, this group sets no changement_rendu_graphique flag.
        Graphique.Police_Ecriture(6)
        ' This line runs after the submenu call, so whatever that call does to the group's checks,
        ' this item ends up checked. Swapping the two lines would lose that guarantee.
        ToolStripMenuItem3.Checked = True
    End Sub
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        SousMenu_DecocheCase(PoliceDécritureToolStripMenuItem)
        Graphique.Police_Ecriture(8)
        ToolStripMenuItem4.Checked = True
    End Sub
    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        SousMenu_DecocheCase(PoliceDécritureToolStripMenuItem)
        Graphique.Police_Ecriture(10)
        ToolStripMenuItem5.Checked = True
    End Sub
    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        SousMenu_DecocheCase(PoliceDécritureToolStripMenuItem)
        ' 11 breaks the step of 2 that the other sizes follow. Keep the item's caption and this
        ' argument in step if either changes.
        Graphique.Police_Ecriture(11)
        ToolStripMenuItem6.Checked = True
    End Sub
    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
        SousMenu_DecocheCase(PoliceDécritureToolStripMenuItem)
        Graphique.Police_Ecriture(12)
        ToolStripMenuItem7.Checked = True
    End Sub
    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click
        SousMenu_DecocheCase(PoliceDécritureToolStripMenuItem)
        Graphique.Police_Ecriture(14)
        ToolStripMenuItem8.Checked = True
    End Sub
    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click
        SousMenu_DecocheCase(PoliceDécritureToolStripMenuItem)
        Graphique.Police_Ecriture(16)
        ToolStripMenuItem9.Checked = True
    End Sub
    Private Sub ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem10.Click
        SousMenu_DecocheCase(PoliceDécritureToolStripMenuItem)
        Graphique.Police_Ecriture(18)
        ToolStripMenuItem10.Checked = True
    End Sub
    Private Sub ToolStripMenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem11.Click
        SousMenu_DecocheCase(PoliceDécritureToolStripMenuItem)
        Graphique.Police_Ecriture(20)
        ToolStripMenuItem11.Checked = True
    End Sub
    Private Sub ToolStripMenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem12.Click
        SousMenu_DecocheCase(PoliceDécritureToolStripMenuItem)
        Graphique.Police_Ecriture(22)
        ToolStripMenuItem12.Checked = True
    End Sub

    ' Vitesse de translation
    Private Sub ToolStripMenuItem13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem13.Click
        ' Eleven speeds, 50 to 150 in steps of 10, are stored in deplacement_camera by these
        ' handlers. Nothing is called or flagged, so the new value takes effect only where
        ' deplacement_camera is next read.
        SousMenu_DecocheCase(VitesseDeTranslationToolStripMenuItem)
        ' The value is stored before the item is checked. The same unchecking call, store and
        ' check order is kept in every settings group below.
        deplacement_camera = 50
        ToolStripMenuItem13.Checked = True
    End Sub
    Private Sub ToolStripMenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem14.Click
        SousMenu_DecocheCase(VitesseDeTranslationToolStripMenuItem)
        deplacement_camera = 60
        ToolStripMenuItem14.Checked = True
    End Sub
    Private Sub ToolStripMenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem15.Click
        SousMenu_DecocheCase(VitesseDeTranslationToolStripMenuItem)
        deplacement_camera = 70
        ToolStripMenuItem15.Checked = True
    End Sub
    Private Sub ToolStripMenuItem16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem16.Click
        SousMenu_DecocheCase(VitesseDeTranslationToolStripMenuItem)
        deplacement_camera = 80
        ToolStripMenuItem16.Checked = True
    End Sub
    Private Sub ToolStripMenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem17.Click
        SousMenu_DecocheCase(VitesseDeTranslationToolStripMenuItem)
        deplacement_camera = 90
        ToolStripMenuItem17.Checked = True
    End Sub
    Private Sub ToolStripMenuItem18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem18.Click
        SousMenu_DecocheCase(VitesseDeTranslationToolStripMenuItem)
        deplacement_camera = 100
        ToolStripMenuItem18.Checked = True
    End Sub
    Private Sub ToolStripMenuItem19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem19.Click
        SousMenu_DecocheCase(VitesseDeTranslationToolStripMenuItem)
        deplacement_camera = 110
        ToolStripMenuItem19.Checked = True
    End Sub
    Private Sub ToolStripMenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem20.Click
        SousMenu_DecocheCase(VitesseDeTranslationToolStripMenuItem)
        deplacement_camera = 120
        ToolStripMenuItem20.Checked = True
    End Sub
    Private Sub ToolStripMenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem21.Click
        SousMenu_DecocheCase(VitesseDeTranslationToolStripMenuItem)
        deplacement_camera = 130
        ToolStripMenuItem21.Checked = True
    End Sub
    Private Sub ToolStripMenuItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem22.Click
        SousMenu_DecocheCase(VitesseDeTranslationToolStripMenuItem)
        deplacement_camera = 140
        ToolStripMenuItem22.Checked = True
    End Sub
    Private Sub ToolStripMenuItem23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem23.Click
        SousMenu_DecocheCase(VitesseDeTranslationToolStripMenuItem)
        deplacement_camera = 150
        ToolStripMenuItem23.Checked = True
    End Sub

    ' Diametre Chargement
    Private Sub ToolStripMenuItem24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem24.Click
        ' Fourteen load diameters are offered: 1, 2 and 3, then odd values 5 to 15, then 20 to 50
        ' by 10. The fourteenth, 100, is handled by ToolStripMenuItem81 further down.
        SousMenu_DecocheCase(DiamètreDesChargementsToolStripMenuItem)
        diametre_chargement = 1
        ToolStripMenuItem24.Checked = True
        ' The flag is raised after the new diameter is stored, so by the time the flag is up the
        ' value it signals is already in place. Every diameter, symbol and peg handler ends this
        ' way.
        changement_rendu_graphique = True
    End Sub
    Private Sub ToolStripMenuItem25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem25.Click
        SousMenu_DecocheCase(DiamètreDesChargementsToolStripMenuItem)
        diametre_chargement = 2
        ToolStripMenuItem25.Checked = True
        changement_rendu_graphique = True
    End Sub
    Private Sub ToolStripMenuItem26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem26.Click
        SousMenu_DecocheCase(DiamètreDesChargementsToolStripMenuItem)
        diametre_chargement = 3
        ToolStripMenuItem26.Checked = True
        changement_rendu_graphique = True
    End Sub
    Private Sub ToolStripMenuItem27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem27.Click
        SousMenu_DecocheCase(DiamètreDesChargementsToolStripMenuItem)
        diametre_chargement = 5
        ToolStripMenuItem27.Checked = True
        changement_rendu_graphique = True
    End Sub
    Private Sub ToolStripMenuItem28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem28.Click
        SousMenu_DecocheCase(DiamètreDesChargementsToolStripMenuItem)
        diametre_chargement = 7
        ToolStripMenuItem28.Checked = True
        changement_rendu_graphique = True
    End Sub
    Private Sub ToolStripMenuItem29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem29.Click
        SousMenu_DecocheCase(DiamètreDesChargementsToolStripMenuItem)
        diametre_chargement = 9
        ToolStripMenuItem29.Checked = True
        changement_rendu_graphique = True
    End Sub
    Private Sub ToolStripMenuItem30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem30.Click
        SousMenu_DecocheCase(DiamètreDesChargementsToolStripMenuItem)
        diametre_chargement = 11
        ToolStripMenuItem30.Checked = True
        changement_rendu_graphique = True
    End Sub
    Private Sub ToolStripMenuItem31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem31.Click
        SousMenu_DecocheCase(DiamètreDesChargementsToolStripMenuItem)
        diametre_chargement = 13
        ToolStripMenuItem31.Checked = True
        changement_rendu_graphique = True
    End Sub
    Private Sub ToolStripMenuItem32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem32.Click
        SousMenu_DecocheCase(DiamètreDesChargementsToolStripMenuItem)
        diametre_chargement = 15
        ToolStripMenuItem32.Checked = True
        changement_rendu_graphique = True
    End Sub
    Private Sub ToolStripMenuItem33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem33.Click
        SousMenu_DecocheCase(DiamètreDesChargementsToolStripMenuItem)
        diametre_chargement = 20
        ToolStripMenuItem33.Checked = True
        changement_rendu_graphique = True
    End Sub
    Private Sub ToolStripMenuItem34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem34.Click
        SousMenu_DecocheCase(DiamètreDesChargementsToolStripMenuItem)
        diametre_chargement = 30
        ToolStripMenuItem34.Checked = True
        changement_rendu_graphique = True
    End Sub
    Private Sub ToolStripMenuItem35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem35.Click
        SousMenu_DecocheCase(DiamètreDesChargementsToolStripMenuItem)
        diametre_chargement = 40
        ToolStripMenuItem35.Checked = True
        changement_rendu_graphique = True
    End Sub
    Private Sub ToolStripMenuItem36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem36.Click
        SousMenu_DecocheCase(DiamètreDesChargementsToolStripMenuItem)
        diametre_chargement = 50
        ToolStripMenuItem36.Checked = True
        changement_rendu_graphique = True
    End Sub
    ''' <summary>
    ''' Belongs to the load diameter group even though its number is out of sequence. It must
    ''' uncheck the same parent submenu as the handlers above.
    ''' </summary>
    Private Sub ToolStripMenuItem81_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem81.Click
        SousMenu_DecocheCase(DiamètreDesChargementsToolStripMenuItem)
        ' 100 is the largest diameter in the group. Any new diameter item must pass the same
        ' parent submenu and set the same flag.
        diametre_chargement = 100
        ToolStripMenuItem81.Checked = True
        changement_rendu_graphique = True
    End Sub

    ' Taille des symboles
    Private Sub ToolStripMenuItem37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem37.Click
        ' Twelve sizes go into taille_blocage. 10 to 100 in steps of 10 come from this handler and
        ' the next nine, then 200 and 300 from ToolStripMenuItem80 and ToolStripMenuItem83.
        SousMenu_DecocheCase(TailleDesSymbolesToolStripMenuItem)
        taille_blocage = 10
        ToolStripMenuItem37.Checked = True
        changement_rendu_graphique = True
    End Sub
    Private Sub ToolStripMenuItem38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem38.Click
        SousMenu_DecocheCase(TailleDesSymbolesToolStripMenuItem)
        taille_blocage = 20
        ToolStripMenuItem38.Checked = True
        changement_rendu_graphique = True
    End Sub
    Private Sub ToolStripMenuItem39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem39.Click
        SousMenu_DecocheCase(TailleDesSymbolesToolStripMenuItem)
        taille_blocage = 30
        ToolStripMenuItem39.Checked = True
        changement_rendu_graphique = True
    End Sub
    Private Sub ToolStripMenuItem40_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem40.Click
        SousMenu_DecocheCase(TailleDesSymbolesToolStripMenuItem)
        taille_blocage = 40
        ToolStripMenuItem40.Checked = True
        changement_rendu_graphique = True
    End Sub
    Private Sub ToolStripMenuItem41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem41.Click
        SousMenu_DecocheCase(TailleDesSymbolesToolStripMenuItem)
        taille_blocage = 50
        ToolStripMenuItem41.Checked = True
        changement_rendu_graphique = True
    End Sub
    Private Sub ToolStripMenuItem42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem42.Click
        SousMenu_DecocheCase(TailleDesSymbolesToolStripMenuItem)
        taille_blocage = 60
        ToolStripMenuItem42.Checked = True
        changement_rendu_graphique = True
    End Sub
    Private Sub ToolStripMenuItem43_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem43.Click
        SousMenu_DecocheCase(TailleDesSymbolesToolStripMenuItem)
        taille_blocage = 70
        ToolStripMenuItem43.Checked = True
        changement_rendu_graphique = True
    End Sub
    Private Sub ToolStripMenuItem44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem44.Click
        SousMenu_DecocheCase(TailleDesSymbolesToolStripMenuItem)
        taille_blocage = 80
        ToolStripMenuItem44.Checked = True
        changement_rendu_graphique = True
    End Sub
    Private Sub ToolStripMenuItem45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem45.Click
        SousMenu_DecocheCase(TailleDesSymbolesToolStripMenuItem)
        taille_blocage = 90
        ToolStripMenuItem45.Checked = True
        changement_rendu_graphique = True
    End Sub
    Private Sub ToolStripMenuItem46_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem46.Click
        SousMenu_DecocheCase(TailleDesSymbolesToolStripMenuItem)
        taille_blocage = 100
        ToolStripMenuItem46.Checked = True
        changement_rendu_graphique = True
    End Sub
    Private Sub ToolStripMenuItem80_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem80.Click
        SousMenu_DecocheCase(TailleDesSymbolesToolStripMenuItem)
        ' This item is numbered out of sequence, like ToolStripMenuItem81. It still stays in the
        ' group only because it passes TailleDesSymbolesToolStripMenuItem to the unchecking call.
        taille_blocage = 200
        ToolStripMenuItem80.Checked = True
        changement_rendu_graphique = True
    End Sub
    Private Sub ToolStripMenuItem83_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem83.Click
        SousMenu_DecocheCase(TailleDesSymbolesToolStripMenuItem)
        ' 300 is the largest symbol size. The step from 100 to 200 to 300 is coarser than the step
        ' of 10 below it.
        taille_blocage = 300
        ToolStripMenuItem83.Checked = True
        changement_rendu_graphique = True
    End Sub

    ' Rayon des chevilles
    Private Sub ToolStripMenuItem47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem47.Click
        ' Eleven radii, 8 to 48 in steps of 4, are stored in rayon_cheville. Each is followed by
        ' the same rendering flag as the diameter and symbol groups.
        SousMenu_DecocheCase(RayonDesChevillesToolStripMenuItem)
        rayon_cheville = 8
        ToolStripMenuItem47.Checked = True
        changement_rendu_graphique = True
    End Sub
    Private Sub ToolStripMenuItem48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem48.Click
        SousMenu_DecocheCase(RayonDesChevillesToolStripMenuItem)
        rayon_cheville = 12
        ToolStripMenuItem48.Checked = True
        changement_rendu_graphique = True
    End Sub
    Private Sub ToolStripMenuItem49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem49.Click
        SousMenu_DecocheCase(RayonDesChevillesToolStripMenuItem)
        rayon_cheville = 16
        ToolStripMenuItem49.Checked = True
        changement_rendu_graphique = True
    End Sub
    Private Sub ToolStripMenuItem50_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem50.Click
        SousMenu_DecocheCase(RayonDesChevillesToolStripMenuItem)
        rayon_cheville = 20
        ToolStripMenuItem50.Checked = True
        changement_rendu_graphique = True
    End Sub
    Private Sub ToolStripMenuItem51_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem51.Click
        SousMenu_DecocheCase(RayonDesChevillesToolStripMenuItem)
        rayon_cheville = 24
        ToolStripMenuItem51.Checked = True
        changement_rendu_graphique = True
    End Sub
    Private Sub ToolStripMenuItem52_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem52.Click
        SousMenu_DecocheCase(RayonDesChevillesToolStripMenuItem)
        rayon_cheville = 28
        ToolStripMenuItem52.Checked = True
        changement_rendu_graphique = True
    End Sub
    Private Sub ToolStripMenuItem53_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem53.Click
        SousMenu_DecocheCase(RayonDesChevillesToolStripMenuItem)
        rayon_cheville = 32
        ToolStripMenuItem53.Checked = True
        changement_rendu_graphique = True
    End Sub
    Private Sub ToolStripMenuItem54_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem54.Click
        SousMenu_DecocheCase(RayonDesChevillesToolStripMenuItem)
        rayon_cheville = 36
        ToolStripMenuItem54.Checked = True
        changement_rendu_graphique = True
    End Sub
    Private Sub ToolStripMenuItem55_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem55.Click
        SousMenu_DecocheCase(RayonDesChevillesToolStripMenuItem)
        rayon_cheville = 40
        ToolStripMenuItem55.Checked = True
        changement_rendu_graphique = True
    End Sub
    Private Sub ToolStripMenuItem56_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem56.Click
        SousMenu_DecocheCase(RayonDesChevillesToolStripMenuItem)
        rayon_cheville = 44
        ToolStripMenuItem56.Checked = True
        changement_rendu_graphique = True
    End Sub
    Private Sub ToolStripMenuItem57_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem57.Click
        SousMenu_DecocheCase(RayonDesChevillesToolStripMenuItem)
        ' 48 is the largest radius. Any new radius item must pass
        ' RayonDesChevillesToolStripMenuItem, or the previously checked radius would stay checked
        ' beside it.
        rayon_cheville = 48
        ToolStripMenuItem57.Checked = True
        changement_rendu_graphique = True
    End Sub
#End Region

#Region "INUTILE"
    ''' <summary>
    ''' Controls exist only after InitializeComponent has run, so any setup that touches them must
    ''' come after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
#End Region

End Class
