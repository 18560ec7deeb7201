Imports System.Data.OleDb

Public Class Catalogue_Profilé

    Private Sub Catalogue_Profilé_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The list is filled first, then every drawing and the d field are hidden, so no shape
        ' shows until a profile is picked.
        Me.CenterToScreen()
        recharge_listbox()
        Me.corniere.Visible = False
        Me.H.Visible = False
        Me.REC_plein.Visible = False
        Me.REC_creux.Visible = False
        Me.rond.Visible = False
        Me.U.Visible = False
        Me.té.Visible = False
        Me.moisee.Visible = False
        Me.Label39.Visible = False
        Me.TextBox6.Visible = False
        Me.Label40.Visible = False
    End Sub

    ''' <summary>
    ''' Clears the list and every field, then rereads the profile names. It runs after each change
    ''' so that no stale value stays on screen. The ORDER BY here must stay the same as in the
    ''' modify and delete queries, because those use the list position as a row index.
    ''' </summary>
    Friend Sub recharge_listbox()
        If ListBox1.Items.Count > 0 Then
            ListBox1.Items.Clear()
        End If

        Me.TextBox1.Text = ""
        Me.TextBox2.Text = ""
        Me.TextBox3.Text = ""
        Me.TextBox4.Text = ""
        Me.TextBox5.Text = ""
        Me.TextBox6.Text = ""
        Me.TextBox7.Text = ""
        Me.TextBox8.Text = ""
        Me.TextBox9.Text = ""
        Me.TextBox10.Text = ""
        Me.TextBox11.Text = ""
        Me.TextBox12.Text = ""
        Me.TextBox13.Text = ""
        Me.TextBox14.Text = ""
        Me.TextBox15.Text = ""
        Me.TextBox16.Text = ""
        Me.TextBox17.Text = ""

        Dim myreader As OleDbDataReader
        Mycommand.CommandText = "SELECT PROFILE FROM OMARO ORDER BY PROFILE"
        myreader = Mycommand.ExecuteReader()
        Do While myreader.Read()
            ListBox1.Items.Add(myreader.GetString(0))
        Loop
        ' The reader is closed before any other query runs on the shared Mycommand.
        myreader.Close()
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        ' SelectedItem is Nothing when no row is selected, for example while the list is being
        ' cleared in recharge_listbox.
        Dim PROFIL As String = Me.ListBox1.SelectedItem
        Dim myreader As OleDbDataReader
        Mycommand.CommandText = "SELECT * FROM OMARO WHERE PROFILE = ?"
        Mycommand.Parameters.Clear()
        ' If(PROFIL, "") keeps the parameter non-null when nothing is selected. The query then
        ' returns no row.
        Mycommand.Parameters.AddWithValue("@PROFILE", If(PROFIL, ""))
        myreader = Mycommand.ExecuteReader()
        ' Mycommand is shared. Its parameters are cleared right after execution so that the
        ' unparameterised query in recharge_listbox does not carry this one.
        Mycommand.Parameters.Clear()
        Dim NUM As Integer
        ' Column 2 holds the shape code, and columns 1 and 3 to 18 fill TextBox1 to TextBox17 in
        ' order. If several rows share the name, the last one read stays on screen.
        Do While myreader.Read()
            Me.TextBox1.Text = myreader.GetValue(1)
            NUM = myreader.GetValue(2)
            Me.TextBox2.Text = myreader.GetValue(3)
            Me.TextBox3.Text = myreader.GetValue(4)
            Me.TextBox4.Text = myreader.GetValue(5)
            Me.TextBox5.Text = myreader.GetValue(6)
            Me.TextBox6.Text = myreader.GetValue(7)
            Me.TextBox7.Text = myreader.GetValue(8)
            Me.TextBox8.Text = myreader.GetValue(9)
            Me.TextBox9.Text = myreader.GetValue(10)
            Me.TextBox10.Text = myreader.GetValue(11)
            Me.TextBox11.Text = myreader.GetValue(12)
            Me.TextBox12.Text = myreader.GetValue(13)
            Me.TextBox13.Text = myreader.GetValue(14)
            Me.TextBox14.Text = myreader.GetValue(15)
            Me.TextBox15.Text = myreader.GetValue(16)
            Me.TextBox16.Text = myreader.GetValue(17)
            Me.TextBox17.Text = myreader.GetValue(18)
        Loop
        myreader.Close()

        ' With no row read, NUM stays 0, no branch below matches, and the drawing of the previous
        ' selection stays visible.
        If NUM = 10 Then
            Me.corniere.Visible = True
            Me.H.Visible = False
            Me.REC_plein.Visible = False
            Me.REC_creux.Visible = False
            Me.rond.Visible = False
            Me.U.Visible = False
            Me.té.Visible = False
            Me.moisee.Visible = False
            Me.Label39.Visible = False
            Me.TextBox6.Visible = False
            Me.Label40.Visible = False
        End If

        If NUM = 20 Then
            Me.corniere.Visible = False
            Me.H.Visible = False
            Me.REC_plein.Visible = False
            Me.REC_creux.Visible = False
            Me.rond.Visible = True
            Me.U.Visible = False
            Me.té.Visible = False
            Me.moisee.Visible = False
            Me.Label39.Visible = False
            Me.TextBox6.Visible = False
            Me.Label40.Visible = False
        End If

        If NUM = 30 Then
            Me.corniere.Visible = False
            Me.H.Visible = True
            Me.REC_plein.Visible = False
            Me.REC_creux.Visible = False
            Me.rond.Visible = False
            Me.U.Visible = False
            Me.té.Visible = False
            Me.moisee.Visible = False
            Me.Label39.Visible = False
            Me.TextBox6.Visible = False
            Me.Label40.Visible = False
        End If

        If NUM = 40 Then
            Me.corniere.Visible = False
            Me.H.Visible = False
            Me.REC_plein.Visible = False
            Me.REC_creux.Visible = True
            Me.rond.Visible = False
            Me.U.Visible = False
            Me.té.Visible = False
            Me.moisee.Visible = False
            Me.Label39.Visible = False
            Me.TextBox6.Visible = False
            Me.Label40.Visible = False
        End If

        If NUM = 50 Then
            Me.corniere.Visible = False
            Me.H.Visible = False
            Me.REC_plein.Visible = True
            Me.REC_creux.Visible = False
            Me.rond.Visible = False
            Me.U.Visible = False
            Me.té.Visible = False
            Me.moisee.Visible = False
            Me.Label39.Visible = False
            Me.TextBox6.Visible = False
            Me.Label40.Visible = False
        End If

        If NUM = 60 Then
            Me.corniere.Visible = False
            Me.H.Visible = False
            Me.REC_plein.Visible = False
            Me.REC_creux.Visible = False
            Me.rond.Visible = False
            Me.U.Visible = True
            Me.té.Visible = False
            Me.moisee.Visible = False
            Me.Label39.Visible = False
            Me.TextBox6.Visible = False
            Me.Label40.Visible = False
        End If

        If NUM = 80 Then
            Me.corniere.Visible = False
            Me.H.Visible = False
            Me.REC_plein.Visible = False
            Me.REC_creux.Visible = False
            Me.rond.Visible = False
            Me.U.Visible = False
            Me.té.Visible = True
            Me.moisee.Visible = False
            Me.Label39.Visible = False
            Me.TextBox6.Visible = False
            Me.Label40.Visible = False
        End If

        If NUM = 90 Then
            Me.corniere.Visible = False
            Me.H.Visible = False
            Me.REC_plein.Visible = False
            Me.REC_creux.Visible = False
            Me.rond.Visible = False
            Me.U.Visible = False
            Me.té.Visible = False
            Me.moisee.Visible = True
            ' Only code 90 uses the distance d, so only this branch shows TextBox6 and its labels.
            Me.Label39.Visible = True
            Me.TextBox6.Visible = True
            Me.Label40.Visible = True
        End If

        ' Codes 70 and 100 have no drawing, so everything is hidden.
        If NUM = 70 Or NUM = 100 Then
            Me.corniere.Visible = False
            Me.H.Visible = False
            Me.REC_plein.Visible = False
            Me.REC_creux.Visible = False
            Me.rond.Visible = False
            Me.U.Visible = False
            Me.té.Visible = False
            Me.moisee.Visible = False
            Me.Label39.Visible = False
            Me.TextBox6.Visible = False
            Me.Label40.Visible = False
        End If

    End Sub

    Private Sub aide_caractéristiques_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aide_caractéristiques.Click
        Aide_caracteristiques.Show()
    End Sub

    Private Sub Bouton_modifier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bouton_modifier.Click

        ' SelectedIndex is -1 when nothing is chosen.
        If Me.ListBox1.SelectedIndex >= 0 Then
            Dim confirmation As DialogResult = MsgBox("Etes-vous certain de vouloir modifier le profilé ?", MsgBoxStyle.OkCancel, "Confirmation de modification")
            If confirmation = DialogResult.OK Then
                'construction de la requete
                Try
                    ' The table is read with the same ORDER BY as the list, into an emptied
                    ' dataset, so list position N is row N of the DataTable.
                    strSql = "SELECT * FROM OMARO ORDER BY PROFILE"
                    ObjetConnection = New OleDbConnection
                    ObjetConnection.ConnectionString = strConn
                    ObjetConnection.Open()

                    'ADAPTATEUR SOURCE
                    ObjetCommand = New OleDbCommand(strSql)
                    ObjetDataAdapter = New OleDbDataAdapter(ObjetCommand)
                    ObjetCommand.Connection = ObjetConnection

                    'appeler la methode FILL de l'adaptateur de donnees en lui indiquant le Dataset a remplir et la source de donnees a utiliser
                    ObjetDataset.Clear()
                    ObjetDataAdapter.Fill(ObjetDataset, "OMARO") ' "OMARO" contient Datatable et Datarow

                    'Creation d'une vue logique(dans le dataset) d'un table via le Datatable
                    ObjetDataTable = ObjetDataset.Tables("OMARO")

                    'acces aux donnees individuelles dans Datarow de la table
                    RowNumber = Me.ListBox1.SelectedIndex
                    ' RowNumber comes from the list, not from a key lookup. If the rows and the
                    ' list differ in order or count, another profile is changed.
                    ObjetDataRow = ObjetDataset.Tables("OMARO").Rows(RowNumber)

                    'remplacer les donnees dans les colonnes de la ligne requise d'une table, en affectant des nouvelles  valeurs
                    ObjetDataRow("PROFILE") = Me.TextBox1.Text
                    ' A text that the column type cannot accept, such as an empty box for a
                    ' numeric column, raises ArgumentException here. Only that exception is caught
                    ' below; any other one propagates.
                    ObjetDataRow("DIM_h") = Me.TextBox2.Text
                    ObjetDataRow("DIM_b") = Me.TextBox3.Text
                    ObjetDataRow("DIM_a") = Me.TextBox4.Text
                    ObjetDataRow("DIM_e") = Me.TextBox5.Text
                    ObjetDataRow("d") = Me.TextBox6.Text
                    ObjetDataRow("AX") = Me.TextBox7.Text
                    ObjetDataRow("AY") = Me.TextBox8.Text
                    ObjetDataRow("AZ") = Me.TextBox9.Text
                    ObjetDataRow("WY") = Me.TextBox10.Text
                    ObjetDataRow("WZ") = Me.TextBox11.Text
                    ObjetDataRow("J") = Me.TextBox12.Text
                    ObjetDataRow("IY") = Me.TextBox13.Text
                    ObjetDataRow("IZ") = Me.TextBox14.Text
                    ObjetDataRow("WT") = Me.TextBox15.Text
                    ObjetDataRow("WFY") = Me.TextBox16.Text
                    ObjetDataRow("WFZ") = Me.TextBox17.Text

                    'le constructeur de commande detecte le changement de valeurs dans le Dataset
                    ObjetCommandBuilder = New OleDbCommandBuilder(ObjetDataAdapter)
                    'creation de la class OleDbCommandBuilder pour generer automatiquement les proprieres InsertCommand, UpdateCommand et DeleteCommand de l'adptateur de donnees

                    'appeler la methode de mise à jour pour sauvegarder les valeurs du Dataset dans la source de donnees
                    ObjetDataAdapter.Update(ObjetDataset, "OMARO")
                    ' supprimer les lignes inserees du Dataset avant de rappeler Fill()

                    ObjetDataset.Clear()
                    ' The dataset is emptied and refilled so that it holds the saved state of the
                    ' database.
                    ObjetDataAdapter.Fill(ObjetDataset, "OMARO")
                    ObjetDataTable = ObjetDataset.Tables("OMARO")

                    'fermeture de la connexion
                    ObjetConnection.Close()
                    MsgBox("Modifications effectuées dans la base des profilés.")
                    ' The list is reloaded because the name in TextBox1 may have changed, which
                    ' changes the sort order.
                    recharge_listbox()
                Catch ex As ArgumentException
                    ' The aborted change is dropped, so that the next Update does not write it.
                    ObjetDataset.RejectChanges()
                    ObjetConnection.Close()
                    MsgBox("Opération avortée car les champs ne sont pas remplis correctement.")
                End Try
            End If
        Else
            MsgBox("Vous ne pouvez pas modifier un profilé sans l'avoir choisi au préalable.")
        End If
    End Sub

    Private Sub Bouton_supprimer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bouton_supprimer.Click

        If Me.ListBox1.SelectedIndex >= 0 Then
            Dim confirmation As DialogResult = MsgBox("Etes-vous certain de vouloir supprimer le profilé ?", MsgBoxStyle.OkCancel, "Confirmation de suppression")
            If confirmation = DialogResult.OK Then

                'construction de la requete
                strSql = "SELECT * FROM OMARO ORDER BY PROFILE"
                ObjetConnection = New OleDbConnection
                ObjetConnection.ConnectionString = strConn
                ObjetConnection.Open()

                'ADAPTATEUR SOURCE
                ObjetCommand = New OleDbCommand(strSql)
                ObjetDataAdapter = New OleDbDataAdapter(ObjetCommand)
                ObjetCommand.Connection = ObjetConnection

                'appeler la methode FILL de l'adaptateur de donnees en lui indiquant le Dataset a remplir et la source de donnees a utiliser
                ' Emptied first, as for a change, so that the list position is the row index.
                ObjetDataset.Clear()
                ObjetDataAdapter.Fill(ObjetDataset, "OMARO") ' "OMARO" contient Datatable et Datarow

                'Creation d'une vue logique(dans le dataset) d'un table via le Datatable
                ObjetDataTable = ObjetDataset.Tables("OMARO")

                'acces aux donnees individuelles dans Datarow de la table
                RowNumber = Me.ListBox1.SelectedIndex
                ' Delete() only marks the row. The database is changed by the Update call below,
                ' which needs the command builder created before it.
                ObjetDataset.Tables("OMARO").Rows(RowNumber).Delete()

                'le constructeur de commande detecte le changement de valeurs dans le Dataset
                ObjetCommandBuilder = New OleDbCommandBuilder(ObjetDataAdapter)
                'creation de la class OleDbCommandBuilder pour generer automatiquement les proprieres InsertCommand, UpdateCommand et DeleteCommand de l'adptateur de donnees

                'appeler la methode de mise à jour pour sauvegarder les valeurs du Dataset dans la source de donnees
                ObjetDataAdapter.Update(ObjetDataset, "OMARO")

                'fermeture de la connexion
                ObjetConnection.Close()
                MsgBox("Suppression effectuée de la base des profilés.")
                ' Reloading clears the fields and the selection after the row has gone.
                recharge_listbox()
            End If
        Else
            MsgBox("Vous ne pouvez pas supprimer un profilé sans l'avoir choisi au préalable.")
        End If

    End Sub

    Private Sub Bouton_nouveau_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bouton_nouveau.Click
        ' The new-profile window opens non-modally; it reloads this list once a profile is created.
        Catalogue_Profilé_nouveau.Show()
    End Sub

    Private Sub Bouton_fermer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bouton_fermer.Click
        Me.Close()
    End Sub

End Class
