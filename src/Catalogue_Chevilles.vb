''' <summary>
''' Lets the user browse, edit, add and delete records of the CHEVILLES table from a form. Reads go
''' through the shared command Mycommand: recharge_listbox fills the list with names sorted by NOM,
''' and picking a name loads that record's columns, by ordinal, into the text boxes. Writes open a
''' fresh connection from strConn, fill ObjetDataset with the same sorted SELECT, change a DataRow,
''' and let an OleDbCommandBuilder turn that change into SQL through ObjetDataAdapter.Update. Edit
''' and delete find their row by the list index, so the list and the dataset must be sorted the same
''' way, and the list is reloaded after each write.
''' </summary>
Public Class Catalogue_Chevilles

    ''' <summary>
    ''' The list is filled here once, and afterwards only by the write handlers; the ExecuteReader
    ''' inside needs Mycommand to be bound to an already open connection.
    ''' </summary>
    Private Sub Catalogue_Chevilles_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CenterToScreen()

        recharge_listbox()

    End Sub


    ''' <summary>
    ''' Sorting by NOM matters beyond display: the edit and delete handlers map the selected list
    ''' index onto the row with the same index in a dataset filled with ORDER BY NOM, so both orders
    ''' must stay identical.
    ''' </summary>
    Private Sub recharge_listbox()
        'cette procédure vide et re-remplit la listebox avec le nom des chevilles

        If ListBox1.Items.Count > 0 Then ListBox1.Items.Clear()

        'lecture BDD
        Dim MoninstructionSql As String
        Dim MyreaderBDD As System.Data.OleDb.OleDbDataReader
        MoninstructionSql = "SELECT Nom FROM CHEVILLES ORDER BY NOM"
        Mycommand.CommandText = MoninstructionSql

        MyreaderBDD = Mycommand.ExecuteReader()
        Do While MyreaderBDD.Read
            Me.ListBox1.Items.Add(MyreaderBDD.GetString(0))
        Loop
        ' The reader must be closed before Mycommand runs another query, because the selection
        ' handler reuses the same command.
        MyreaderBDD.Close()

    End Sub


    ''' <summary>
    ''' SelectedItem is an Object assigned to a String by implicit conversion. With no selection it
    ''' is Nothing, and the If on the parameter turns that into an empty name, so the query returns
    ''' no row and the boxes keep their previous values.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

        Dim nom_cheville As String
        nom_cheville = ListBox1.SelectedItem
        Dim MoninstructionSql As String
        Dim MyreaderBDD As System.Data.OleDb.OleDbDataReader
        MoninstructionSql = "SELECT * FROM CHEVILLES WHERE Nom = ?"
        ' Clearing first stops parameters from an earlier query being sent along; OleDb binds each
        ' value by the position of its ?, not by the name @Nom.
        Mycommand.Parameters.Clear()
        Mycommand.CommandText = MoninstructionSql
        Mycommand.Parameters.AddWithValue("@Nom", If(nom_cheville, ""))
        MyreaderBDD = Mycommand.ExecuteReader()
        'cette routine charge les informations de la cheville sélectionnée dans la listebox, vers les zones de type textbox du formulaire
        While MyreaderBDD.Read

            ' Ordinals follow the column order of SELECT *: ordinal 0 is not displayed, and
            ' ordinals 1 to 21 fill the boxes in table order. The write handlers use column names
            ' instead, so both must agree; for example, ordinal 12 must be GAMMA_MSP_T, which they
            ' write from gamma_mc_t. If several rows share the name, the last one read wins.
            nom.Text = MyreaderBDD.GetValue(1)
            nrks.Text = MyreaderBDD.GetValue(2)
            gamma_ms_t.Text = MyreaderBDD.GetValue(3)
            nrkp.Text = MyreaderBDD.GetValue(4)
            psi.Text = MyreaderBDD.GetValue(5)
            gamma_mp_t.Text = MyreaderBDD.GetValue(6)
            hef.Text = MyreaderBDD.GetValue(7)
            scrn.Text = MyreaderBDD.GetValue(8)
            ccrn.Text = MyreaderBDD.GetValue(9)
            scrsp.Text = MyreaderBDD.GetValue(10)
            ccrsp.Text = MyreaderBDD.GetValue(11)
            gamma_mc_t.Text = MyreaderBDD.GetValue(12)

            traction_els.Text = MyreaderBDD.GetValue(13)
            vrks.Text = MyreaderBDD.GetValue(14)
            gamma_ms_c.Text = MyreaderBDD.GetValue(15)
            k.Text = MyreaderBDD.GetValue(16)
            gamma_mcp_c.Text = MyreaderBDD.GetValue(17)
            lf.Text = MyreaderBDD.GetValue(18)
            dnom.Text = MyreaderBDD.GetValue(19)
            gamma_mc_c.Text = MyreaderBDD.GetValue(20)
            cisaillement_els.Text = MyreaderBDD.GetValue(21)

        End While

        MyreaderBDD.Close()
        ' Leaves Mycommand without parameters, so the placeholder-free query in recharge_listbox
        ' runs unchanged.
        Mycommand.Parameters.Clear()

    End Sub

    Private Sub Modifier_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Modifier.Click
        Dim reponse As DialogResult

        If ListBox1.SelectedIndex >= 0 Then
            ' MsgBox returns a MsgBoxResult whose Ok value equals DialogResult.OK numerically,
            ' which is what the comparison relies on.
            reponse = MsgBox("Etes-vous certain de vouloir modifier la cheville ?", MsgBoxStyle.OkCancel, "Confirmation de modification")

            If reponse = DialogResult.OK Then


                Try
                    ' The adapter's SELECT must return the table's key column so that the command
                    ' builder can produce an UPDATE for the edited row.
                    strSql = "SELECT * FROM CHEVILLES ORDER BY NOM"
                    ObjetConnection = New System.Data.OleDb.OleDbConnection
                    ObjetConnection.ConnectionString = strConn
                    ObjetConnection.Open()
                    ObjetCommand = New System.Data.OleDb.OleDbCommand(strSql)
                    ObjetDataAdapter = New System.Data.OleDb.OleDbDataAdapter(ObjetCommand)
                    ObjetCommand.Connection = ObjetConnection
                    ObjetDataset.Clear()
                    ObjetDataAdapter.Fill(ObjetDataset, "CHEVILLES")
                    ObjetDataTable = ObjetDataset.Tables("CHEVILLES")
                    ' The dataset was emptied before Fill, so the table holds the catalogue rows
                    ' once, in the same order as the list.
                    RowNumber = ListBox1.SelectedIndex

                    ' The list index and the row index line up directly; for example, selecting
                    ' the third name maps to Rows(2).
                    ObjetDataRow = ObjetDataset.Tables("CHEVILLES").Rows(RowNumber)


                    ObjetDataRow("NOM") = nom.Text
                    ' Each numeric box falls back to 0 when empty. An empty nrks stores 0, while
                    ' text such as 12 is converted by the DataRow to the column's type. Text that
                    ' cannot be converted raises the ArgumentException handled below.
                    ObjetDataRow("NRKS") = IIf(nrks.Text <> "", nrks.Text, 0)
                    ObjetDataRow("GAMMA_MS_T") = IIf(gamma_ms_t.Text <> "", gamma_ms_t.Text, 0)
                    ObjetDataRow("NRKP") = IIf(nrkp.Text <> "", nrkp.Text, 0)
                    ObjetDataRow("PSIC") = IIf(psi.Text <> "", psi.Text, 0)
                    ObjetDataRow("GAMMA_MP_T") = IIf(gamma_mp_t.Text <> "", gamma_mp_t.Text, 0)
                    ObjetDataRow("HEF") = IIf(hef.Text <> "", hef.Text, 0)
                    ObjetDataRow("SCRN") = IIf(scrn.Text <> "", scrn.Text, 0)
                    ObjetDataRow("CCRN") = IIf(ccrn.Text <> "", ccrn.Text, 0)
                    ObjetDataRow("SCRSP") = IIf(scrsp.Text <> "", scrsp.Text, 0)
                    ObjetDataRow("CCRSP") = IIf(ccrsp.Text <> "", ccrsp.Text, 0)
                    ObjetDataRow("GAMMA_MSP_T") = IIf(gamma_mc_t.Text <> "", gamma_mc_t.Text, 0)
                    ObjetDataRow("TELS") = IIf(traction_els.Text <> "", traction_els.Text, 0)
                    ObjetDataRow("VRKS") = IIf(vrks.Text <> "", vrks.Text, 0)
                    ObjetDataRow("GAMMA_MS_C") = IIf(gamma_ms_c.Text <> "", gamma_ms_c.Text, 0)
                    ObjetDataRow("k") = IIf(k.Text <> "", k.Text, 0)
                    ObjetDataRow("GAMMA_MCP_C") = IIf(gamma_mcp_c.Text <> "", gamma_mcp_c.Text, 0)
                    ObjetDataRow("LF") = IIf(lf.Text <> "", lf.Text, 0)
                    ObjetDataRow("DNOM") = IIf(dnom.Text <> "", dnom.Text, 0)
                    ObjetDataRow("GAMMA_MC_C") = IIf(gamma_mc_c.Text <> "", gamma_mc_c.Text, 0)
                    ObjetDataRow("CELS") = IIf(cisaillement_els.Text <> "", cisaillement_els.Text, 0)


                    ' The builder must exist before Update runs; it derives the UPDATE statement
                    ' from the adapter's SELECT and the row's original values.
                    ObjetCommandBuilder = New System.Data.OleDb.OleDbCommandBuilder(ObjetDataAdapter)
                    ObjetDataAdapter.Update(ObjetDataset, "CHEVILLES")
                    ' Refilling after the clear leaves the dataset holding the saved rows rather
                    ' than the edited copy.
                    ObjetDataset.Clear()
                    ObjetDataAdapter.Fill(ObjetDataset, "CHEVILLES")
                    ObjetDataTable = ObjetDataset.Tables("CHEVILLES")

                    ObjetConnection.Close()
                    MsgBox("Modifications effectuées dans la base des chevilles.")
                    recharge_listbox()


                Catch exc As ArgumentException
                    ' RejectChanges undoes the assignments made before the failing one, so the
                    ' dataset again matches what was read from the database.
                    ObjetDataset.RejectChanges()
                    Dim Msg As String = "Opération avortée car les champs ne sont pas remplis correctement."
                    MsgBox(Msg)
                    ObjetConnection.Close()
                End Try

            End If
        Else
            'Si aucune cheville n'est sélectionnée alors nous sommes désireux d'afficher un avertissement à ce sujet.
            MsgBox("Vous ne pouvez pas modifier une cheville sans l'avoir choisi au préalable.")
        End If

    End Sub

    ''' <summary>
    ''' Uses the same index-to-row mapping and connection sequence as Modifier_Click.
    ''' </summary>
    Private Sub Supprimer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Supprimer.Click
        Dim reponse As DialogResult

        If ListBox1.SelectedIndex >= 0 Then
            reponse = MsgBox("Etes-vous certain de vouloir supprimer la cheville ?", MsgBoxStyle.OkCancel, "Confirmation de suppression")

            If reponse = DialogResult.OK Then

                strSql = "SELECT * FROM CHEVILLES ORDER BY NOM"
                ObjetConnection = New System.Data.OleDb.OleDbConnection
                ObjetConnection.ConnectionString = strConn
                ObjetConnection.Open()
                ObjetCommand = New System.Data.OleDb.OleDbCommand(strSql)
                ObjetDataAdapter = New System.Data.OleDb.OleDbDataAdapter(ObjetCommand)
                ObjetCommand.Connection = ObjetConnection
                ObjetDataset.Clear()
                ObjetDataAdapter.Fill(ObjetDataset, "CHEVILLES")
                ObjetDataTable = ObjetDataset.Tables("CHEVILLES")
                RowNumber = ListBox1.SelectedIndex
                ' Delete only marks the row as Deleted; the database row is removed when Update
                ' sends the DELETE generated by the command builder.
                ObjetDataset.Tables("CHEVILLES").Rows(RowNumber).Delete()

                ObjetCommandBuilder = New System.Data.OleDb.OleDbCommandBuilder(ObjetDataAdapter)
                ObjetDataAdapter.Update(ObjetDataset, "CHEVILLES")
                ObjetConnection.Close()
                MsgBox("Suppression effectuée de la base des chevilles.")
                recharge_listbox()

            End If
        Else
            'Si aucune cheville n'est sélectionnée alors nous sommes désireux d'afficher un avertissement à ce sujet.
            MsgBox("Vous ne pouvez pas supprimer une cheville sans l'avoir choisi au préalable.")
        End If
    End Sub

    ''' <summary>
    ''' Uses the same rule as the edit handler for empty boxes: each empty numeric box is stored as
    ''' 0.
    ''' </summary>
    Private Sub nouvelle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nouvelle.Click
        'cette procedure consiste à ajouter des nouveaux informations dans la base de données
        'pour annoter une zone vide , il faut mettre '0' sauf pour le champs de texte qui contient des espaces

        Dim reponse As DialogResult

        reponse = MsgBox("Etes-vous certain de vouloir ajouter une cheville ?", MsgBoxStyle.OkCancel, "Confirmation de création")

        If reponse = DialogResult.OK Then

            Try
                strSql = "SELECT * FROM CHEVILLES ORDER BY NOM"
                ObjetConnection = New System.Data.OleDb.OleDbConnection
                ObjetConnection.ConnectionString = strConn
                ObjetConnection.Open()
                ObjetCommand = New System.Data.OleDb.OleDbCommand(strSql)
                ObjetDataAdapter = New System.Data.OleDb.OleDbDataAdapter(ObjetCommand)
                ObjetCommand.Connection = ObjetConnection
                ' Rows loaded by Fill, including any already in the dataset, are left Unchanged,
                ' so the Update below sends only the INSERT for the new row.
                ObjetDataAdapter.Fill(ObjetDataset, "CHEVILLES")
                ObjetDataTable = ObjetDataset.Tables("CHEVILLES")

                ' NewRow creates a detached row. If a conversion fails during the assignments, the
                ' table itself is untouched, because Rows.Add has not run yet.
                ObjetDataRow = ObjetDataset.Tables("CHEVILLES").NewRow()
                ObjetDataRow("NOM") = nom.Text
                ObjetDataRow("NRKS") = IIf(nrks.Text <> "", nrks.Text, 0)
                ObjetDataRow("GAMMA_MS_T") = IIf(gamma_ms_t.Text <> "", gamma_ms_t.Text, 0)
                ObjetDataRow("NRKP") = IIf(nrkp.Text <> "", nrkp.Text, 0)
                ObjetDataRow("PSIC") = IIf(psi.Text <> "", psi.Text, 0)
                ObjetDataRow("GAMMA_MP_T") = IIf(gamma_mp_t.Text <> "", gamma_mp_t.Text, 0)
                ObjetDataRow("HEF") = IIf(hef.Text <> "", hef.Text, 0)
                ObjetDataRow("SCRN") = IIf(scrn.Text <> "", scrn.Text, 0)
                ObjetDataRow("CCRN") = IIf(ccrn.Text <> "", ccrn.Text, 0)
                ObjetDataRow("SCRSP") = IIf(scrsp.Text <> "", scrsp.Text, 0)
                ObjetDataRow("CCRSP") = IIf(ccrsp.Text <> "", ccrsp.Text, 0)
                ObjetDataRow("GAMMA_MSP_T") = IIf(gamma_mc_t.Text <> "", gamma_mc_t.Text, 0)
                ObjetDataRow("TELS") = IIf(traction_els.Text <> "", traction_els.Text, 0)
                ObjetDataRow("VRKS") = IIf(vrks.Text <> "", vrks.Text, 0)
                ObjetDataRow("GAMMA_MS_C") = IIf(gamma_ms_c.Text <> "", gamma_ms_c.Text, 0)
                ObjetDataRow("k") = IIf(k.Text <> "", k.Text, 0)
                ObjetDataRow("GAMMA_MCP_C") = IIf(gamma_mcp_c.Text <> "", gamma_mcp_c.Text, 0)
                ObjetDataRow("LF") = IIf(lf.Text <> "", lf.Text, 0)
                ObjetDataRow("DNOM") = IIf(dnom.Text <> "", dnom.Text, 0)
                ObjetDataRow("GAMMA_MC_C") = IIf(gamma_mc_c.Text <> "", gamma_mc_c.Text, 0)
                ObjetDataRow("CELS") = IIf(cisaillement_els.Text <> "", cisaillement_els.Text, 0)

                ObjetDataset.Tables("CHEVILLES").Rows.Add(ObjetDataRow)
                ObjetCommandBuilder = New System.Data.OleDb.OleDbCommandBuilder(ObjetDataAdapter)
                ObjetDataAdapter.Update(ObjetDataset, "CHEVILLES")
                ObjetDataset.Clear()
                ObjetDataAdapter.Fill(ObjetDataset, "CHEVILLES")
                ObjetDataTable = ObjetDataset.Tables("CHEVILLES")
                ObjetConnection.Close()
                MsgBox("Nouvelle cheville intégrée à la base.")
                recharge_listbox()


            Catch exc As ArgumentException
                Dim Msg As String = "Opération avortée car les champs ne sont pas remplis correctement."
                MsgBox(Msg)
                ObjetConnection.Close()
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Closing drops any unsaved text box contents; nothing is written to the database here.
    ''' </summary>
    Private Sub fermer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fermer.Click
        Me.Close()
    End Sub

End Class
