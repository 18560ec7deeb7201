''' <summary>
''' Form for viewing and editing the MATERIAU catalogue, on the pattern of Catalogue_Chevilles. The
''' list and the adapter query are both sorted by MATERIAU, and edits and deletes rely on that to match
''' a list index to a table row. Column i + 1 of the table is champs(i).
''' </summary>
Public Class Catalogue_Matériau

    Private ReadOnly mots() As String = {"le matériau", "un matériau", "matériaux", "Nouveau matériau"}

    Private Function champs() As Control()
        Return New Control() {nom, young, volumique, poisson, elastique, rupture, admissible}
    End Function

    Private Sub Catalogue_Matériau_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CenterToScreen()
        recharge_liste(ListBox1, "MATERIAU", "MATERIAU")
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        affiche(ListBox1, "MATERIAU", "MATERIAU", champs())
    End Sub

    Private Sub Modifier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Modifier.Click
        modifie(ListBox1, "MATERIAU", "MATERIAU", champs(), mots)
    End Sub

    Private Sub Supprimer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Supprimer.Click
        supprime(ListBox1, "MATERIAU", "MATERIAU", mots)
    End Sub

    Private Sub nouveau_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nouveau.Click
        ' As for a new profile, the bar grid's material list gains the name.
        If ajoute(ListBox1, "MATERIAU", "MATERIAU", champs(), mots) Then Données_définition.Matériau.Items.Add(nom.Text)
    End Sub

    Private Sub aide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles aide.Click
        Catalogue_Matériau_CODETI.Show()
    End Sub

    Private Sub fermer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fermer.Click
        Me.Close()
    End Sub

End Class

''' <summary>
''' The database side of Catalogue_Matériau and Catalogue_Appuis: one table, read by a name column;
''' column 0 is the key, column i + 1 is champs(i). A CheckBox is a Yes/No column; an empty box is
''' stored as 0, a text that the column cannot take raises ArgumentException.
''' </summary>
Module Catalogue_table

    Sub recharge_liste(ByVal liste As ListBox, ByVal table As String, ByVal colonne_nom As String)
        liste.Items.Clear()
        Mycommand.CommandText = "SELECT " & colonne_nom & " FROM " & table & " ORDER BY " & colonne_nom
        Dim MyreaderBDD As System.Data.OleDb.OleDbDataReader = Mycommand.ExecuteReader()
        Do While MyreaderBDD.Read
            liste.Items.Add(MyreaderBDD.GetString(0))
        Loop
        MyreaderBDD.Close()
    End Sub

    Sub affiche(ByVal liste As ListBox, ByVal table As String, ByVal colonne_nom As String, ByVal champs() As Control)
        Mycommand.Parameters.Clear()
        Mycommand.CommandText = "SELECT * FROM " & table & " WHERE " & colonne_nom & " = ?"
        Mycommand.Parameters.AddWithValue("@" & colonne_nom, If(liste.SelectedItem, ""))
        Dim MyreaderBDD As System.Data.OleDb.OleDbDataReader = Mycommand.ExecuteReader()
        While MyreaderBDD.Read
            For i = 0 To champs.Length - 1
                If TypeOf champs(i) Is CheckBox Then
                    CType(champs(i), CheckBox).Checked = MyreaderBDD.GetValue(i + 1).ToString.StartsWith("t", True, Nothing)
                Else
                    champs(i).Text = MyreaderBDD.GetValue(i + 1)
                End If
            Next
        End While
        MyreaderBDD.Close()
        Mycommand.Parameters.Clear()
    End Sub

    ' The dataset is emptied before Fill, so the table holds the catalogue once, in the list's order.
    Private Function table_catalogue(ByVal table As String, ByVal colonne_nom As String) As DataTable
        strSql = "SELECT * FROM " & table & " ORDER BY " & colonne_nom
        ObjetConnection = New System.Data.OleDb.OleDbConnection
        ObjetConnection.ConnectionString = strConn
        ObjetConnection.Open()
        ObjetCommand = New System.Data.OleDb.OleDbCommand(strSql)
        ObjetDataAdapter = New System.Data.OleDb.OleDbDataAdapter(ObjetCommand)
        ObjetCommand.Connection = ObjetConnection
        ObjetDataset.Clear()
        ObjetDataAdapter.Fill(ObjetDataset, table)
        ObjetDataTable = ObjetDataset.Tables(table)
        Return ObjetDataTable
    End Function

    ' mots: the item with its article, with "un", the plural, and "Nouveau ..." for the messages.
    Sub modifie(ByVal liste As ListBox, ByVal table As String, ByVal colonne_nom As String, ByVal champs() As Control, ByVal mots() As String)
        If liste.SelectedIndex >= 0 Then
            If MsgBox("Etes-vous certain de vouloir modifier " & mots(0) & " ?", MsgBoxStyle.OkCancel, "Confirmation de modification") = MsgBoxResult.Ok Then
                Try
                    remplit(table_catalogue(table, colonne_nom).Rows(liste.SelectedIndex), champs)
                    enregistre(liste, table, colonne_nom, "Modifications effectuées dans la base des " & mots(2) & ".")
                Catch exc As ArgumentException
                    ObjetConnection.Close()
                    MsgBox("Opération avortée car les champs ne sont pas remplis correctement.")
                End Try
            End If
        Else
            MsgBox("Vous ne pouvez pas modifier " & mots(1) & " sans l'avoir choisi au préalable.")
        End If
    End Sub

    Sub supprime(ByVal liste As ListBox, ByVal table As String, ByVal colonne_nom As String, ByVal mots() As String)
        If liste.SelectedIndex >= 0 Then
            If MsgBox("Etes-vous certain de vouloir supprimer " & mots(0) & " ?", MsgBoxStyle.OkCancel, "Confirmation de suppression") = MsgBoxResult.Ok Then
                table_catalogue(table, colonne_nom).Rows(liste.SelectedIndex).Delete()
                enregistre(liste, table, colonne_nom, "Suppression effectuée de la base des " & mots(2) & ".")
            End If
        Else
            MsgBox("Vous ne pouvez pas supprimer " & mots(1) & " sans l'avoir choisi au préalable.")
        End If
    End Sub

    ' True when the new row is stored.
    Function ajoute(ByVal liste As ListBox, ByVal table As String, ByVal colonne_nom As String, ByVal champs() As Control, ByVal mots() As String) As Boolean
        If MsgBox("Etes-vous certain de vouloir ajouter " & mots(1) & " ?", MsgBoxStyle.OkCancel, "Confirmation de création") = MsgBoxResult.Ok Then
            Try
                ObjetDataRow = table_catalogue(table, colonne_nom).NewRow()
                remplit(ObjetDataRow, champs)
                ObjetDataTable.Rows.Add(ObjetDataRow)
                enregistre(liste, table, colonne_nom, mots(3) & " intégré à la base.")
                Return True
            Catch exc As ArgumentException
                ObjetConnection.Close()
                MsgBox("Opération avortée car les champs ne sont pas remplis correctement.")
            End Try
        End If
        Return False
    End Function

    Private Sub remplit(ByVal ligne As DataRow, ByVal champs() As Control)
        ligne(1) = champs(0).Text
        For i = 1 To champs.Length - 1
            If TypeOf champs(i) Is CheckBox Then
                ligne(i + 1) = CType(champs(i), CheckBox).Checked
            Else
                ligne(i + 1) = IIf(champs(i).Text <> "", champs(i).Text, 0)
            End If
        Next
    End Sub

    Private Sub enregistre(ByVal liste As ListBox, ByVal table As String, ByVal colonne_nom As String, ByVal message As String)
        ObjetCommandBuilder = New System.Data.OleDb.OleDbCommandBuilder(ObjetDataAdapter)
        ObjetDataAdapter.Update(ObjetDataset, table)
        ObjetConnection.Close()
        MsgBox(message)
        recharge_liste(liste, table, colonne_nom)
    End Sub

End Module
