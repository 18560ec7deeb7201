' Menu handlers on the main form set three display and editing settings: the size used for loads
' (taille_chargement), the magnification of the deformed shape (zoom_deformee), and the editing
' mode held by Graphique. Each submenu acts as a single-choice group. A handler first clears every
' check mark under the parent menu with SousMenu_DecocheCase, then stores its value in the shared
' field and checks its own item; that order is needed, because checking first would let the
' clearing loop undo the new mark. The size and zoom handlers also set changement_rendu_graphique
' to True, while the editing-mode handlers only change Graphique.Definir_Mode_Edition.
Partial Public Class Accueil
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Parent of the load-size choices; each size handler passes it to SousMenu_DecocheCase so only
    ''' the clicked size stays checked.
    ''' </summary>
    Friend WithEvents TailleDesChargementsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem58 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem59 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem60 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem61 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem62 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem63 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem64 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem65 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem66 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem67 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Parent of the zoom choices; each zoom handler clears its drop-down items before checking the
    ''' selected factor.
    ''' </summary>
    Friend WithEvents ZoomDéforméeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem68 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem69 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem70 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem71 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem72 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem73 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem74 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Parent of the editing-mode choices (Désactiver, Plan, Noeuds, Barres), cleared as a group by
    ''' each of those handlers.
    ''' </summary>
    Friend WithEvents EditionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DésactiverToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

#Region "Menu"

    ''' <summary>
    ''' Smallest load size in the group, 50.0. The sibling handlers repeat the same four steps and
    ''' differ only in the value and the item checked, rising to 2000.0.
    ''' </summary>
    Private Sub ToolStripMenuItem58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem58.Click
        SousMenu_DecocheCase(TailleDesChargementsToolStripMenuItem)
        taille_chargement = 50.0
        ToolStripMenuItem58.Checked = True
        ' Setting the flag after the new size is stored means any code that reacts to
        ' changement_rendu_graphique sees the updated value. The handler itself never resets the
        ' flag.
        changement_rendu_graphique = True
    End Sub

    Private Sub ToolStripMenuItem59_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem59.Click
        SousMenu_DecocheCase(TailleDesChargementsToolStripMenuItem)
        taille_chargement = 100.0
        ToolStripMenuItem59.Checked = True
        changement_rendu_graphique = True
    End Sub

    Private Sub ToolStripMenuItem60_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem60.Click
        SousMenu_DecocheCase(TailleDesChargementsToolStripMenuItem)
        taille_chargement = 150.0
        ToolStripMenuItem60.Checked = True
        changement_rendu_graphique = True
    End Sub

    Private Sub ToolStripMenuItem61_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem61.Click
        SousMenu_DecocheCase(TailleDesChargementsToolStripMenuItem)
        taille_chargement = 200.0
        ToolStripMenuItem61.Checked = True
        changement_rendu_graphique = True
    End Sub

    Private Sub ToolStripMenuItem62_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem62.Click
        SousMenu_DecocheCase(TailleDesChargementsToolStripMenuItem)
        taille_chargement = 250.0
        ToolStripMenuItem62.Checked = True
        changement_rendu_graphique = True
    End Sub

    Private Sub ToolStripMenuItem63_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem63.Click
        SousMenu_DecocheCase(TailleDesChargementsToolStripMenuItem)
        taille_chargement = 400.0
        ToolStripMenuItem63.Checked = True
        changement_rendu_graphique = True
    End Sub

    Private Sub ToolStripMenuItem64_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem64.Click
        SousMenu_DecocheCase(TailleDesChargementsToolStripMenuItem)
        taille_chargement = 600.0
        ToolStripMenuItem64.Checked = True
        changement_rendu_graphique = True
    End Sub

    Private Sub ToolStripMenuItem65_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem65.Click
        SousMenu_DecocheCase(TailleDesChargementsToolStripMenuItem)
        taille_chargement = 800.0
        ToolStripMenuItem65.Checked = True
        changement_rendu_graphique = True
    End Sub

    Private Sub ToolStripMenuItem66_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem66.Click
        SousMenu_DecocheCase(TailleDesChargementsToolStripMenuItem)
        taille_chargement = 1000.0
        ToolStripMenuItem66.Checked = True
        changement_rendu_graphique = True
    End Sub

    Private Sub ToolStripMenuItem67_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem67.Click
        SousMenu_DecocheCase(TailleDesChargementsToolStripMenuItem)
        taille_chargement = 1500.0
        ToolStripMenuItem67.Checked = True
        changement_rendu_graphique = True
    End Sub

    ''' <summary>
    ''' Largest load size in the group, 2000.0. It follows the same clear, assign, check and flag
    ''' sequence as the other size entries.
    ''' </summary>
    Private Sub ToolStripMenuItem82_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem82.Click
        SousMenu_DecocheCase(TailleDesChargementsToolStripMenuItem)
        taille_chargement = 2000.0
        ToolStripMenuItem82.Checked = True
        changement_rendu_graphique = True
    End Sub

    ''' <summary>
    ''' First zoom entry, factor 1.0. The group rises through 2, 3, 4, 6, 8 and 10 up to 10000.0,
    ''' and each entry replaces zoom_deformee outright rather than multiplying it.
    ''' </summary>
    Private Sub ToolStripMenuItem68_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem68.Click
        SousMenu_DecocheCase(ZoomDéforméeToolStripMenuItem)
        zoom_deformee = 1.0
        ToolStripMenuItem68.Checked = True
        changement_rendu_graphique = True
    End Sub

    Private Sub ToolStripMenuItem69_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem69.Click
        SousMenu_DecocheCase(ZoomDéforméeToolStripMenuItem)
        zoom_deformee = 2.0
        ToolStripMenuItem69.Checked = True
        changement_rendu_graphique = True
    End Sub

    Private Sub ToolStripMenuItem70_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem70.Click
        SousMenu_DecocheCase(ZoomDéforméeToolStripMenuItem)
        zoom_deformee = 3.0
        ToolStripMenuItem70.Checked = True
        changement_rendu_graphique = True
    End Sub

    Private Sub ToolStripMenuItem71_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem71.Click
        SousMenu_DecocheCase(ZoomDéforméeToolStripMenuItem)
        zoom_deformee = 4.0
        ToolStripMenuItem71.Checked = True
        changement_rendu_graphique = True
    End Sub

    Private Sub ToolStripMenuItem72_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem72.Click
        SousMenu_DecocheCase(ZoomDéforméeToolStripMenuItem)
        zoom_deformee = 6.0
        ToolStripMenuItem72.Checked = True
        changement_rendu_graphique = True
    End Sub

    Private Sub ToolStripMenuItem73_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem73.Click
        SousMenu_DecocheCase(ZoomDéforméeToolStripMenuItem)
        zoom_deformee = 8.0
        ToolStripMenuItem73.Checked = True
        changement_rendu_graphique = True
    End Sub

    Private Sub ToolStripMenuItem74_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem74.Click
        SousMenu_DecocheCase(ZoomDéforméeToolStripMenuItem)
        zoom_deformee = 10.0
        ToolStripMenuItem74.Checked = True
        changement_rendu_graphique = True
    End Sub

    ''' <summary>
    ''' From here the zoom steps jump by larger amounts (50, 100, 500, 1000, 10000), yet they still
    ''' use the same parent menu, so checking one of them clears any of the smaller factors.
    ''' </summary>
    Private Sub ToolStripMenuItem75_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem75.Click
        SousMenu_DecocheCase(ZoomDéforméeToolStripMenuItem)
        zoom_deformee = 50.0
        ToolStripMenuItem75.Checked = True
        changement_rendu_graphique = True
    End Sub

    Private Sub ToolStripMenuItem76_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem76.Click
        SousMenu_DecocheCase(ZoomDéforméeToolStripMenuItem)
        zoom_deformee = 100.0
        ToolStripMenuItem76.Checked = True
        changement_rendu_graphique = True
    End Sub

    Private Sub ToolStripMenuItem77_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem77.Click
        SousMenu_DecocheCase(ZoomDéforméeToolStripMenuItem)
        zoom_deformee = 500.0
        ToolStripMenuItem77.Checked = True
        changement_rendu_graphique = True
    End Sub

    Private Sub ToolStripMenuItem78_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem78.Click
        SousMenu_DecocheCase(ZoomDéforméeToolStripMenuItem)
        zoom_deformee = 1000.0
        ToolStripMenuItem78.Checked = True
        changement_rendu_graphique = True
    End Sub

    Private Sub ToolStripMenuItem79_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem79.Click
        SousMenu_DecocheCase(ZoomDéforméeToolStripMenuItem)
        zoom_deformee = 10000.0
        ToolStripMenuItem79.Checked = True
        changement_rendu_graphique = True
    End Sub

    ''' <summary>
    ''' Unchecks every direct drop-down entry of Menu. Nested submenus are not visited. An empty
    ''' drop-down leaves nothing to do. Because the loop variable is typed ToolStripMenuItem, each
    ''' entry is converted to that type, so an entry of another kind, such as a separator, raises
    ''' InvalidCastException.
    ''' </summary>
    Private Sub SousMenu_DecocheCase(ByRef Menu As ToolStripMenuItem)
        For Each Elem As ToolStripMenuItem In Menu.DropDownItems
            Elem.Checked = False
        Next
    End Sub

    ''' <summary>
    ''' Sets Enabled on each direct drop-down entry of Menu to Activer, which greys out or restores
    ''' a whole choice group in one call. The same conversion rule as SousMenu_DecocheCase applies
    ''' to its entries.
    ''' </summary>
    Private Sub SousMenu_Activer(ByVal Activer As Boolean, ByRef Menu As ToolStripMenuItem)
        For Each Elem As ToolStripMenuItem In Menu.DropDownItems
            Elem.Enabled = Activer
        Next
    End Sub
    ''' <summary>
    ''' Selects eEditionMode.Aucun. Unlike the display handlers, the editing-mode handlers do not
    ''' set changement_rendu_graphique; the mode change goes only through the
    ''' Graphique.Definir_Mode_Edition setter.
    ''' </summary>
    Private Sub DésactiverToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DésactiverToolStripMenuItem.Click
        SousMenu_DecocheCase(EditionToolStripMenuItem)
        Graphique.Definir_Mode_Edition = Graphique.eEditionMode.Aucun
        DésactiverToolStripMenuItem.Checked = True
    End Sub

    ''' <summary>
    ''' Selects eEditionMode.Plan through the same clear, assign and check order used by the other
    ''' editing modes.
    ''' </summary>
    Private Sub PlanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlanToolStripMenuItem.Click
        SousMenu_DecocheCase(EditionToolStripMenuItem)
        Graphique.Definir_Mode_Edition = Graphique.eEditionMode.Plan
        PlanToolStripMenuItem.Checked = True
    End Sub
    ''' <summary>
    ''' Selects eEditionMode.Noeud. Clearing EditionToolStripMenuItem first ensures Noeuds is the
    ''' only editing mode shown as checked.
    ''' </summary>
    Private Sub NoeudsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoeudsToolStripMenuItem.Click
        SousMenu_DecocheCase(EditionToolStripMenuItem)
        Graphique.Definir_Mode_Edition = Graphique.eEditionMode.Noeud
        NoeudsToolStripMenuItem.Checked = True

    End Sub

    ''' <summary>
    ''' Selects eEditionMode.Barre. It follows the same pattern as the other editing-mode handlers.
    ''' </summary>
    Private Sub BarresToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BarresToolStripMenuItem.Click
        SousMenu_DecocheCase(EditionToolStripMenuItem)
        Graphique.Definir_Mode_Edition = Graphique.eEditionMode.Barre
        BarresToolStripMenuItem.Checked = True

    End Sub

    ''' <summary>
    ''' Each time the label text changes, Application.DoEvents processes pending window messages,
    ''' including the repaint of the new text, before control returns to the code that changed the
    ''' text. Other queued events, such as menu clicks, can also run during this call.
    ''' </summary>
    Private Sub Label_info_calcul_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label_info_calcul.TextChanged
        Application.DoEvents()
    End Sub

    Private Sub TuyauterieToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TuyauterieToolStripMenuItem.Click
        ' Calls Show on Code_tuyauterie and passes nothing from this form to it.
        Code_tuyauterie.Show()
    End Sub
#End Region
End Class
