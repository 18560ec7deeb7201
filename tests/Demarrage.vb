''' <summary>
''' Starts the program with Démarrer, then checks through UI, on the program's thread, the state it
''' opens in: the home window shown with no recorded error, internet activation with no code, a
''' point as decimal separator, Qualif hidden, Tuyauterie and Chevilles unavailable, Nouveau
''' available, and the shared command reading a Libre row from APPUIS.
''' </summary>
Public Class Démarrage
    <Fact>
    Sub Main_ouvre_la_base_et_l_accueil_avec_les_menus_de_l_edition_internet()
        Démarrer()
        UI(Sub()
               Dim a = Garsavik.My.MyProject.Forms.Accueil
               Assert.True(a.Visible)
               Assert.Empty(Erreurs)
               Assert.Equal("internet", activation)
               Assert.Equal("aucun", activation_code)
               Assert.Equal(".", Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
               Assert.False(a.Qualif.Visible)
               Assert.False(a.TuyauterieToolStripMenuItem.Available)
               Assert.False(a.ChevillesToolStripMenuItem.Available)
               Assert.True(a.Nouveau.Available)
               Assert.Equal("Code désactivé", a.TuyauterieToolStripMenuItem.Text)
               Mycommand.CommandText = "SELECT Nom FROM APPUIS ORDER BY Nom"
               Dim r = Mycommand.ExecuteReader()
               Dim noms As New List(Of String)
               While r.Read : noms.Add(r.GetString(0)) : End While
               r.Close()
               Assert.Contains("Libre", noms)
           End Sub)
    End Sub
End Class
