Public Class Résultats_Déplacements

    ' Cette feuille affiche les résultats de déplacements, sous forme de tableau,
    ' quand on clique sur le bouton correspondant dans menu contextuel obtenu 
    ' par clic droit sur la barre latérale.

    ' Variables de la classe
    Dim precision As Integer
    Dim choix_precision_utilisateur As Integer
    Dim nombre_selections_noeud As Integer
    Dim nombre_selections_cas As Integer
    ''' <summary>
    ''' SetSelected in Load raises SelectedIndexChanged once per item; this flag stays False until
    ''' Load ends so that remplissage is not run for each of those calls.
    ''' </summary>
    Dim chargement As Boolean = False

#Region "Evénements"

    Private Sub Résultats_Déplacements_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' 1ère étape : Cette sub centre la feuille par rapport à la fenêtre mère.
        CenterToParent()

        Dim i As Integer

        ' 2ème étape : on remplit les ListBox de sélection pour chaque noeud...
        For i = 1 To nombre_noeuds
            ListBox1.Items.Add(données_noeuds(i).Numero)
        Next i

        ' ... et pour chaque cas de charges (statiques et combinaisons)
        For i = 1 To nombre_charges + nombre_combis
            If i <= nombre_charges Then ListBox2.Items.Add(données_charges(i).Numero)
            ' Case list positions follow resultats_deplacements: with 4 static cases and 2
            ' combinations, list item 5 is combination 1 and maps to m = 5.
            If i > nombre_charges Then ListBox2.Items.Add(données_combis(i - nombre_charges, 1))
        Next i

        ' 3ème étape : par défaut, on considère que tous les noeuds et cas de charges sont sélectionnés
        For i = 1 To nombre_noeuds
            ListBox1.SetSelected(i - 1, True)
        Next i
        nombre_selections_noeud = nombre_noeuds
        For i = 1 To nombre_charges + nombre_combis
            ListBox2.SetSelected(i - 1, True)
        Next i
        nombre_selections_cas = nombre_charges + nombre_combis

        ' 4ème étape : par défaut, on définit une précision de 5 décimales.
        ' Cette valeur pourra par la suite être modifiée par l'utilisateur dans la TextBox.
        TextBox1.Text = "5"

        ' 5ème étape : Affichage des résultats
        remplissage()
        formatage()

        ' Variable utile pour gérer les SelectedIndexChanged
        chargement = True
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Cette routine se déclenche lorsqu'on clique sur le bouton OK.
        ' Elle prend en compte le nombre de décimales saisi par l'utilisateur
        ' et met à jour l'affichage du tableau.

        If Val(TextBox1.Text) < 0 Then
            choix_precision_utilisateur = 0
            remplissage()
            formatage()
        Else
            precision = CInt(Val(TextBox1.Text))
            choix_precision_utilisateur = 1
            remplissage()
            formatage()
        End If
    End Sub

#End Region

#Region "CalculeCaché_d'ailleurs"

    Sub formatage()
        ' Cette routine définit le format des cellules du tableau de résultats.
        ' Il faut savoir qu'il y a 8 colonnes : Numéro noeud, numéro cas et 6 déplacements

        ' Lors de l'affichage du tableau, le format doit rester le même pour une colonne donnée,
        ' d'où le choix de cette solution un peu lourde mais efficace.

        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim str As String

        For i = 0 To Tableau_résultats_déplacements.RowCount - 1
            ' pour chaque ligne (=noeud)
            For j = 0 To Tableau_résultats_déplacements.ColumnCount - 1
                ' et chaque colonne :
                If choix_precision_utilisateur <> 1 Then
                    ' par défaut, cinq décimales à l'affichage
                    precision = 5
                End If

                ' Initialisation des variables locales
                k = 0
                str = "0."

                ' Boucle destinée à créer le format souhaité par l'utilisateur
                Do While k < precision
                    k = k + 1
                    str = str & "0"
                Loop
                ' Only the six result columns are formatted; node and case keep their raw values.
                ' Precision 3 gives "0.000". With no rows, this loop never runs and the columns
                ' keep their previous format.
                If j >= 2 Then Tableau_résultats_déplacements.Columns(j).DefaultCellStyle.Format = str

            Next j
        Next i

    End Sub

    Sub remplissage()
        ' Cette routine remplit le tableau de résultats à partir de resultats_deplacements.
        ' Elle est exécutée à chaque fois que l'un des paramètres modifie l'affichage. (noeud, cas)


        ' Variables locales utilisée dans cette fonction
        Dim i As Integer
        Dim j As Integer
        Dim m As Integer
        Dim l As Integer

        ' Nombre de noeud à imprimer = nombre de lignes à remplir du tableau
        nombre_selections_noeud = ListBox1.SelectedItems.Count
        nombre_selections_cas = ListBox2.SelectedItems.Count

        ' incrémentation du tableau
        Tableau_résultats_déplacements.RowCount = nombre_selections_noeud * nombre_selections_cas

        Dim line As Integer = -1
        For i = 1 To nombre_selections_noeud
            ' SelectedItems follows list order, and IndexOf returns the first match, so two nodes
            ' with the same number would both read the first one's results. Adding 1 turns the
            ' zero-based list index into the one-based index of resultats_deplacements.
            j = ListBox1.Items.IndexOf(ListBox1.SelectedItems(i - 1)) + 1
            For l = 1 To nombre_selections_cas
                m = ListBox2.Items.IndexOf(ListBox2.SelectedItems(l - 1)) + 1
                line += 1
                Tableau_résultats_déplacements.Item(0, line).Value = resultats_deplacements(j, m).Noeud
                Tableau_résultats_déplacements.Item(1, line).Value = resultats_deplacements(j, m).Cas
                Tableau_résultats_déplacements.Item(2, line).Value = resultats_deplacements(j, m).DX
                Tableau_résultats_déplacements.Item(3, line).Value = resultats_deplacements(j, m).DY
                Tableau_résultats_déplacements.Item(4, line).Value = resultats_deplacements(j, m).DZ
                Tableau_résultats_déplacements.Item(5, line).Value = resultats_deplacements(j, m).RX
                Tableau_résultats_déplacements.Item(6, line).Value = resultats_deplacements(j, m).RY
                Tableau_résultats_déplacements.Item(7, line).Value = resultats_deplacements(j, m).RZ
            Next l
        Next i
    End Sub

#End Region


    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Until OK is clicked, this is the default of 5 that formatage sets when rows exist.
        export_excel_resultats(Tableau_résultats_déplacements, precision, "déplacements")
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        ' Only the values are refilled, because the number formats are set on the columns and stay
        ' in place.
        If chargement Then remplissage()
    End Sub

    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged
        If chargement Then remplissage()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub Tableau_résultats_déplacements_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles Tableau_résultats_déplacements.CellFormatting
        ' permet de mettre en couleur les déplacements supérieurs à 1mm
        If TypeOf e.Value Is Double Then
            ' Only Dx to Dz are coloured. Exactly 1 matches neither test and keeps the current
            ' colour; every negative value is below 1, so it stays white.
            If e.ColumnIndex >= 2 And e.ColumnIndex <= 4 And CDbl(e.Value) < 1 Then e.CellStyle.BackColor = Color.White
            If e.ColumnIndex >= 2 And e.ColumnIndex <= 4 And CDbl(e.Value) > 1 Then e.CellStyle.BackColor = Color.Red
        End If
    End Sub
End Class
