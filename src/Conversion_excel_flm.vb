Module Conversion_excel_flm
    Public Sub conversion_excel()
        Dim objExcel As Object
        Dim i, j, n_noeud, n_barre, n_charge, n_combinaison, year2be1 As Integer

        activation_code = "aucun"

        Dim point As Integer
        point = 0

        ' priorSum is read before and after CreateObject, and the difference is what kill_excel
        ' receives. Both reads must stay around the CreateObject call.
        GetMyProcessID_excel()
        Dim priorSum2 As Integer = priorSum
        Dim postSum As Integer

        objExcel = CreateObject("Excel.Application")

        GetMyProcessID_excel()
        Dim postSum2 As Integer = priorSum

        objExcel.Workbooks.Open(Application.StartupPath + "\calcul.xls")
        objExcel.Visible = False

        'Explication du calcul de n_noeud, n_barre, n_charge et n_combinaison :
        'Ici, on compte les lignes remplies de chaque feuille du fichier excel, à partir de la ligne 2 (la ligne 1 contient l'entête).
        'La boucle s'arrête dès la première case vide.
        'Pour les combinaisons, on teste si la case est <>0.

        n_noeud = 0
        n_barre = 0
        n_charge = 0
        n_combinaison = 0
        year2be1 = 0

        ' 4ème étape, tableau noeud a rempli ----------------------
        While (objExcel.Sheets("Noeuds").Cells(n_noeud + 2, 5).Value <> "")
            n_noeud = n_noeud + 1
        End While

        'tableau barre a rempli ----------------------
        While (objExcel.Sheets("Barres").Cells(n_barre + 2, 4).Value <> "")
            n_barre = n_barre + 1
        End While

        'tableau charge a rempli ----------------------
        While (objExcel.Sheets("Chargements").Cells(n_charge + 2, 3).Value <> "")
            n_charge = n_charge + 1
        End While

        'tableau combinaison a rempli ----------------------
        While (objExcel.Sheets("Combinaisons").Cells(n_combinaison + 2, 3).Value <> 0)
            n_combinaison = n_combinaison + 1
        End While

        ' Counts the filled header cells in row 1. Each combination row is then written with
        ' exactly this many values.
        While (objExcel.Sheets("Combinaisons").Cells(1, year2be1 + 1).Value <> "")
            year2be1 = year2be1 + 1
        End While

        '5ème étape, écrire le fichier .flm et le fermer -----------
        FileOpen(2, Application.StartupPath + "\calcul.flm", OpenMode.Output) 'on ouvre le fichier flm en mode écriture, il porte le même nom que le fichier .xls importé et possède une extension .flm

        Try
            'Une erreur peut avoir lieu lorsque le fichier xls ne possède pas la syntaxe requise.
            'Les feuilles doivent porter les noms : Noeuds, Barres, Chargements, Combinaisons

            ' VERSION ******************************************
            PrintLine(2, "VERSION")
            PrintLine(2, version)

            ' ACTIVATION ******************************************
            PrintLine(2, "CODE")
            PrintLine(2, "aucun")

            PrintLine(2, "NOEUDS")
            ' Counts are never negative, so Substring(1) only removes Str's leading space. An
            ' empty sheet writes "0" and the loop below writes nothing.
            PrintLine(2, Str(n_noeud).Substring(1))

            For i = 1 To n_noeud ' ---------------------------------- NOEUD --------------------

                ' Row 1 holds the headers, so item i is on row i + 1.
                PrintLine(2, Str(objExcel.Sheets("Noeuds").Cells(i + 1, 1).Value).Substring(1)) 'attention, le i+1 est normal car dans le fichier Excel la boucle commence à 1, d'où l'importance d'avoir une colonne des n° des noeuds

                'coordonnées positives ou négatives
                PrintLine(2, IIf(objExcel.Sheets("Noeuds").Cells(i + 1, 2).Value >= 0, Str(objExcel.Sheets("Noeuds").Cells(i + 1, 2).Value).Substring(1), "-" + Str(objExcel.Sheets("Noeuds").Cells(i + 1, 2).Value).Substring(1)))

                PrintLine(2, IIf(objExcel.Sheets("Noeuds").Cells(i + 1, 3).Value >= 0, Str(objExcel.Sheets("Noeuds").Cells(i + 1, 3).Value).Substring(1), "-" + Str(objExcel.Sheets("Noeuds").Cells(i + 1, 3).Value).Substring(1)))

                PrintLine(2, IIf(objExcel.Sheets("Noeuds").Cells(i + 1, 4).Value >= 0, Str(objExcel.Sheets("Noeuds").Cells(i + 1, 4).Value).Substring(1), "-" + Str(objExcel.Sheets("Noeuds").Cells(i + 1, 4).Value).Substring(1)))

                PrintLine(2, objExcel.Sheets("Noeuds").Cells(i + 1, 5).Value)

                ' 11 donnees
                For j = 1 To 11
                    ' Each node ends with 11 filler lines. The count must stay fixed, because the
                    ' file is read line by line.
                    PrintLine(2, "0")
                Next j
            Next i

            ' 1 ère étape Barres -----------------------------------
            PrintLine(2, "BARRES")
            PrintLine(2, Str(n_barre).Substring(1))

            For i = 1 To n_barre
                PrintLine(2, Str(objExcel.Sheets("Barres").Cells(i + 1, 1).Value).Substring(1))
                PrintLine(2, Str(objExcel.Sheets("Barres").Cells(i + 1, 2).Value).Substring(1))
                PrintLine(2, Str(objExcel.Sheets("Barres").Cells(i + 1, 3).Value).Substring(1))
                PrintLine(2, objExcel.Sheets("Barres").Cells(i + 1, 4).Value)
                PrintLine(2, objExcel.Sheets("Barres").Cells(i + 1, 5).Value)
                PrintLine(2, objExcel.Sheets("Barres").Cells(i + 1, 6).Value)
                PrintLine(2, IIf(objExcel.Sheets("Barres").Cells(i + 1, 7).Value >= 0, Str(objExcel.Sheets("Barres").Cells(i + 1, 7).Value).Substring(1), "-" + Str(objExcel.Sheets("Barres").Cells(i + 1, 7).Value).Substring(1)))

                ' 3 ème étape
                PrintLine(2, "") ' type
                PrintLine(2, "0") ' materiau
                PrintLine(2, "") ' section
                PrintLine(2, "") ' typ_acier
                PrintLine(2, "0") ' pas utilisé
                PrintLine(2, "0") ' pas utilisé
                PrintLine(2, "0") ' pas utilisé
                PrintLine(2, "0") ' pas utilisé
                PrintLine(2, "0") ' pas utilisé
                PrintLine(2, "0") ' pas utilisé
                PrintLine(2, "0") ' pas utilisé
                PrintLine(2, "0") ' pas utilisé
                PrintLine(2, "") ' diagramme acier
                PrintLine(2, "") ' diagramme acier
                PrintLine(2, "0") ' pas utilisé
                PrintLine(2, "") ' couleur
                PrintLine(2, "") ' poinçon
                PrintLine(2, "0") ' pas utilisé
                PrintLine(2, "0") ' pas utilisé
                PrintLine(2, "0") ' pas utilisé
                PrintLine(2, "0") ' pas utilisé
                PrintLine(2, "0") ' pas utilisé
                PrintLine(2, "0") ' pas utilisé
                PrintLine(2, "0") ' pas utilisé
                PrintLine(2, "0") ' pas utilisé
                PrintLine(2, "") ' pas utilisé
            Next i
            ' -----------------------------------

            ' 3 ème étape, CHARGEMENTS -----------------------------------
            PrintLine(2, "CHARGEMENTS")
            PrintLine(2, Str(n_charge).Substring(1))

            For i = 1 To n_charge
                PrintLine(2, Str(objExcel.Sheets("Chargements").Cells(i + 1, 1).Value).Substring(1))
                PrintLine(2, objExcel.Sheets("Chargements").Cells(i + 1, 2).Value)
                PrintLine(2, objExcel.Sheets("Chargements").Cells(i + 1, 3).Value)
                PrintLine(2, objExcel.Sheets("Chargements").Cells(i + 1, 4).Value)

                PrintLine(2, IIf(objExcel.Sheets("Chargements").Cells(i + 1, 5).Value >= 0, Str(objExcel.Sheets("Chargements").Cells(i + 1, 5).Value).Substring(1), "-" + Str(objExcel.Sheets("Chargements").Cells(i + 1, 5).Value).Substring(1)))

                ' Loads of type "Dilatation thermique" write no lines for columns 6 and 7. The
                ' number of lines per load therefore depends on column 3.
                If (objExcel.Sheets("Chargements").Cells(i + 1, 3).Value <> "Dilatation thermique") Then
                    PrintLine(2, IIf(objExcel.Sheets("Chargements").Cells(i + 1, 6).Value >= 0, Str(objExcel.Sheets("Chargements").Cells(i + 1, 6).Value).Substring(1), "-" + Str(objExcel.Sheets("Chargements").Cells(i + 1, 6).Value).Substring(1)))
                    PrintLine(2, IIf(objExcel.Sheets("Chargements").Cells(i + 1, 7).Value >= 0, Str(objExcel.Sheets("Chargements").Cells(i + 1, 7).Value).Substring(1), "-" + Str(objExcel.Sheets("Chargements").Cells(i + 1, 7).Value).Substring(1)))
                End If

                ' Only Nodal loads add the values from columns 8 to 10.
                If (objExcel.Sheets("Chargements").Cells(i + 1, 3).Value = "Nodal") Then 'donc 3 valeurs
                    PrintLine(2, IIf(objExcel.Sheets("Chargements").Cells(i + 1, 8).Value >= 0, Str(objExcel.Sheets("Chargements").Cells(i + 1, 8).Value).Substring(1), "-" + Str(objExcel.Sheets("Chargements").Cells(i + 1, 8).Value).Substring(1)))
                    PrintLine(2, IIf(objExcel.Sheets("Chargements").Cells(i + 1, 9).Value >= 0, Str(objExcel.Sheets("Chargements").Cells(i + 1, 9).Value).Substring(1), "-" + Str(objExcel.Sheets("Chargements").Cells(i + 1, 9).Value).Substring(1)))
                    PrintLine(2, IIf(objExcel.Sheets("Chargements").Cells(i + 1, 10).Value >= 0, Str(objExcel.Sheets("Chargements").Cells(i + 1, 10).Value).Substring(1), "-" + Str(objExcel.Sheets("Chargements").Cells(i + 1, 10).Value).Substring(1)))
                End If

            Next i

            ' 2 eme étape, COMBINAISONS -----------------------------------
            PrintLine(2, "COMBINAISONS")
            PrintLine(2, Str(n_combinaison).Substring(1))
            ' The number of columns is written right after the number of rows, so the reader knows
            ' how many values make up each combination.
            PrintLine(2, Str(year2be1).Substring(1))

            'La boucle i parcourt les lignes, la boucle j parcourt les colonnes.

            For i = 1 To n_combinaison
                For j = 1 To year2be1
                    ' Column 2 is written as it stands, with no number formatting. All other
                    ' columns go through the Str sign handling.
                    If (j = 2) Then
                        PrintLine(2, objExcel.Sheets("Combinaisons").Cells(i + 1, 2).Value)
                    Else 'nous sommes soit en colonne 1 soit entre la troisième et la dernière
                        PrintLine(2, IIf(objExcel.Sheets("Combinaisons").Cells(i + 1, j).Value >= 0, Str(objExcel.sheets("Combinaisons").cells(i + 1, j).Value).Substring(1), "-" + Str(objExcel.sheets("Combinaisons").cells(i + 1, j).Value).Substring(1)))
                    End If

                Next

            Next
            '  --------------------------------

            MsgBox("Conversion achevée avec succès.")

        Catch exp As ArgumentException
            ' An ArgumentException stops writing at the point where it occurred, and this message
            ' is shown instead of the success message.
            MsgBox("Le fichier Excel n'est pas compatible.")

        Finally


        End Try

        postSum = postSum2 - priorSum2

        kill_excel(objExcel, postSum, point)

        FileClose(2) 'on ferme le fichier maintenant que le travail est achevé.
    End Sub
End Module
