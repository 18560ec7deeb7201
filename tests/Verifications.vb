Imports Garsavik

' Issue 7: piping code, anchor plates and bar-end connections, through the program's windows.
Public Class Vérifications
    ' The program's forms, as the UI thread sees them (My.Forms is per thread).
    Private Shared ReadOnly Property F As Garsavik.My.MyProject.MyForms
        Get
            Return Garsavik.My.MyProject.Forms
        End Get
    End Property

    ' A click on a control that has no PerformClick (picture buttons).
    Private Shared Sub Cliquer(c As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ' Chooses a code in Code_tuyauterie and confirms with its OK.
    Private Shared Sub Choisir_code(code As String)
        F.Code_tuyauterie.Show()
        F.Code_tuyauterie.ListBox1.SelectedItem = code
        F.Code_tuyauterie.OK.PerformClick()
    End Sub

    <Fact>
    Sub Code_tuyauterie_active_CODETI_puis_aucun()
        MessagesDe(Sub() F.Accueil.Nouveau.PerformClick(), DialogResult.Yes)
        UI(Sub()
               Dim d = F.Données_définition
               Dim colonnes = {d.Tableau_barre.ColumnCount, d.Tableau_charge.ColumnCount, d.Tableau_combi.ColumnCount}
               Try
                   F.Code_tuyauterie.Show()
                   F.Code_tuyauterie.ListBox1.SelectedItem = "CODETI"
                   Assert.True(F.Code_tuyauterie.ListBox2.Visible)
                   F.Code_tuyauterie.ListBox2.SelectedItem = "f2"
                   F.Code_tuyauterie.listbox_ELS_CODETI.SelectedItem = "ELS"
                   Cliquer(F.Code_tuyauterie.aide_zone)
                   Assert.True(F.Code_tuyauterie_aide.Visible)
                   F.Code_tuyauterie_aide.Close()
                   F.Code_tuyauterie.OK.PerformClick()
                   Assert.Equal("CODETI activé", F.Accueil.TuyauterieToolStripMenuItem.Text)
                   Assert.Equal({"CODETI", "f2", "ELS"}, {activation_code, contrainte_codeti, ELS_CODETI})
                   Assert.Equal({colonnes(0) + 2, colonnes(1) + 1, colonnes(2) + 1}, {d.Tableau_barre.ColumnCount, d.Tableau_charge.ColumnCount, d.Tableau_combi.ColumnCount})
               Finally
                   Choisir_code("aucun")
               End Try
               Assert.Equal("Code désactivé", F.Accueil.TuyauterieToolStripMenuItem.Text)
               Assert.Equal(colonnes, {d.Tableau_barre.ColumnCount, d.Tableau_charge.ColumnCount, d.Tableau_combi.ColumnCount})
               Assert.Empty(Erreurs)
           End Sub)
    End Sub
End Class
