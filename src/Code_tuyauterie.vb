''' <summary>
''' Dialog for choosing the piping code ("CODETI", "RCC-M" or "aucun") and its options, all held in
''' shared Variables fields. On load it records the current code and preselects each list from
''' Variables. Each list's SelectedIndexChanged handler writes its selection straight back, so
''' choices take effect before OK is pressed. Picking a code shows only the controls that belong to
''' it. On OK the form closes, the Accueil menu item is relabelled and recoloured, and the
''' Données_définition tables gain or lose columns according to the move from the recorded code to
''' the new one.
''' </summary>
Public Class Code_tuyauterie

    ''' <summary>
    ''' Code in effect when the form opened; OK_Click compares it with the new choice to decide
    ''' whether table columns must be added, removed or both.
    ''' </summary>
    Dim activation_code_ancien As String

    Private Sub Module_code_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.CenterToScreen()

        ' Captured before the list selections are set, since setting SelectedItem can fire the
        ' handlers below, which write back into Variables.
        activation_code_ancien = Variables.activation_code
        Me.ListBox1.SelectedItem = Variables.activation_code
        Me.ListBox2.SelectedItem = Variables.contrainte_codeti
        Me.listbox_ELS_CODETI.SelectedItem = Variables.ELS_CODETI
        Me.listbox_ELS_RCCM.SelectedItem = Variables.ELS_RCCM

        'affichage CODETI + ELS
        If Variables.activation_code = "CODETI" Then
            Me.Label3.Visible = True
            Me.ListBox2.Visible = True
            Me.aide_zone.Visible = True
            Me.Label5.Visible = True
            Me.listbox_ELS_CODETI.Visible = True
            Me.Label6.Visible = True
            'garder ou pas le RCC-M ?
            Me.Label4.Visible = False
            Me.listbox_ELS_RCCM.Visible = False

        Else
            ' Only the CODETI-specific zone is hidden here; Label5, Label6 and the ELS lists are
            ' left for the RCC-M and "aucun" blocks below. A value matching none of the three
            ' leaves them as they were.
            Me.Label3.Visible = False
            Me.ListBox2.Visible = False
            Me.aide_zone.Visible = False

        End If
        'garder ou pas le RCC-M ?
        If Variables.activation_code = "RCC-M" Then
            Me.Label4.Visible = True
            Me.listbox_ELS_RCCM.Visible = True
            Me.Label6.Visible = True
            Me.Label5.Visible = False
            Me.listbox_ELS_CODETI.Visible = False

        End If
        If Variables.activation_code = "aucun" Then
            Me.Label5.Visible = False
            Me.listbox_ELS_CODETI.Visible = False
            Me.Label6.Visible = False
            Me.Label4.Visible = False
            Me.listbox_ELS_RCCM.Visible = False
        End If
    End Sub


    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        ' SelectedItem is an Object and is converted to String implicitly; the visibility rules
        ' below repeat the load logic so the form follows the selection as it changes.
        Variables.activation_code = Me.ListBox1.SelectedItem



        If Variables.activation_code = "CODETI" Then
            Me.Label3.Visible = True
            Me.ListBox2.Visible = True
            Me.aide_zone.Visible = True
            Me.Label5.Visible = True
            Me.listbox_ELS_CODETI.Visible = True
            Me.Label6.Visible = True
            Me.Label4.Visible = False
            Me.listbox_ELS_RCCM.Visible = False
        Else
            Me.Label3.Visible = False
            Me.ListBox2.Visible = False
            Me.aide_zone.Visible = False
        End If

        If Variables.activation_code = "RCC-M" Then
            Me.Label4.Visible = True
            Me.listbox_ELS_RCCM.Visible = True
            Me.Label6.Visible = True
            Me.Label5.Visible = False
            Me.listbox_ELS_CODETI.Visible = False
        End If

        If Variables.activation_code = "aucun" Then
            Me.Label5.Visible = False
            Me.listbox_ELS_CODETI.Visible = False
            Me.Label6.Visible = False
            Me.Label4.Visible = False
            Me.listbox_ELS_RCCM.Visible = False
        End If
    End Sub


    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged
        Variables.contrainte_codeti = Me.ListBox2.SelectedItem


    End Sub


    ''' <summary>
    ''' Keeps the main menu item in step with the chosen code however the form is closed; an
    ''' unrecognised value leaves its text and colour unchanged.
    ''' </summary>
    Private Sub Module_code_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Variables.activation_code = "aucun" Then
            Accueil.TuyauterieToolStripMenuItem.Text = "Code désactivé"
            Accueil.TuyauterieToolStripMenuItem.BackColor = Color.Red
        End If
        If Variables.activation_code = "RCC-M" Then
            Accueil.TuyauterieToolStripMenuItem.Text = "RCC-M activé"
            Accueil.TuyauterieToolStripMenuItem.BackColor = Color.GreenYellow
        End If
        If Variables.activation_code = "CODETI" Then
            Accueil.TuyauterieToolStripMenuItem.Text = "CODETI activé"
            Accueil.TuyauterieToolStripMenuItem.BackColor = Color.GreenYellow
        End If
    End Sub


    Private Sub aide_zone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aide_zone.Click
        Me.CenterToScreen()
        ' Show opens the help form without blocking, so this dialog stays usable alongside it.
        Code_tuyauterie_aide.Show()


    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK.Click
        Me.Close()
        If Variables.activation_code = "aucun" Then
            Accueil.TuyauterieToolStripMenuItem.Text = "Code désactivé"
            Accueil.TuyauterieToolStripMenuItem.BackColor = Color.Red
        End If
        If Variables.activation_code = "RCC-M" Then
            Accueil.TuyauterieToolStripMenuItem.Text = "RCC-M activé"
            Accueil.TuyauterieToolStripMenuItem.BackColor = Color.GreenYellow
        End If
        If Variables.activation_code = "CODETI" Then
            Accueil.TuyauterieToolStripMenuItem.Text = "CODETI activé"
            Accueil.TuyauterieToolStripMenuItem.BackColor = Color.GreenYellow

        End If
        ' Column changes follow the old-to-new pair: "aucun" to a code adds columns through
        ' config_code, a code to "aucun" removes them, and an unchanged choice touches nothing.
        If activation_code_ancien = "aucun" And Variables.activation_code <> "aucun" Then
            Données_définition.config_code()
        End If
        If activation_code_ancien <> "aucun" And Variables.activation_code = "aucun" Then
            suppression_colonnes()
        End If
        ' And binds tighter than Or, so this reads (RCC-M to CODETI) Or (CODETI to RCC-M);
        ' switching codes removes the old columns before config_code adds the new ones.
        If activation_code_ancien = "RCC-M" And Variables.activation_code = "CODETI" Or activation_code_ancien = "CODETI" And Variables.activation_code = "RCC-M" Then
            suppression_colonnes()
            Données_définition.config_code()
        End If
    End Sub
    ''' <summary>
    ''' Removing index 8 twice drops the original columns 8 and 9, because the second shifts into
    ''' index 8 after the first removal. Tableau_combi loses its second-to-last column: with 12
    ''' columns, index 10. Each table must already hold those columns, or Item raises an
    ''' out-of-range exception.
    ''' </summary>
    Private Sub suppression_colonnes()
        Données_définition.Tableau_barre.Columns.Remove(Données_définition.Tableau_barre.Columns.Item(8))
        Données_définition.Tableau_barre.Columns.Remove(Données_définition.Tableau_barre.Columns.Item(8))

        Données_définition.Tableau_charge.Columns.Remove(Données_définition.Tableau_charge.Columns.Item(10))

        Données_définition.Tableau_combi.Columns.Remove(Données_définition.Tableau_combi.Columns.Item(Données_définition.Tableau_combi.ColumnCount - 2))
    End Sub

    Private Sub listbox_ELS_RCCM_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listbox_ELS_RCCM.SelectedIndexChanged
        Variables.ELS_RCCM = Me.listbox_ELS_RCCM.SelectedItem

    End Sub

    Private Sub listbox_ELS_CODETI_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listbox_ELS_CODETI.SelectedIndexChanged
        ' As with the other lists, the value is stored as soon as the selection changes,
        ' independently of OK.
        Variables.ELS_CODETI = Me.listbox_ELS_CODETI.SelectedItem
    End Sub
End Class
