''' <summary>
''' Writes intermediate results of the structural computation out for checking by hand. It reads
''' only module-level arrays filled elsewhere, so it is useful only once those arrays are computed.
''' ecriture_calcul_efforts produces a text file with, for each bar, its 12×12 change-of-basis
''' matrix, its 12×12 local stiffness matrix and the twelve values sauvegarde(bar, j, 1), followed
''' by load vector 1 and the global mass matrix. ecriture_matrice copies matrice_inversee into a
''' new, visible Excel workbook.
''' </summary>
Module Débuggage

    '    DEBUGGAGE ECRITURE DE MATRICES (pour vérification)
    ' ******************************************************
    Public Sub ecriture_calcul_efforts()

        Dim compteur_i%, compteur_j%, compteur_k%

        ' Every Print below writes to file number 2, and FileClose at the end releases it;
        ' OpenMode.Output replaces any earlier dump at this path instead of appending to it.
        FileOpen(2, "C:\debuggage.txt", OpenMode.Output)

        'boucle pour matrice de changement de repère
        For compteur_i = 1 To nombre_barres

            For compteur_j = 1 To 12
                For compteur_k = 1 To 12

                    ' Str puts a space before a non-negative number and a minus before a negative
                    ' one. Substring(1) drops that first character, and the else branch writes the
                    ' minus back. So Str(2.5) = " 2.5" gives "2.5", and Str(-2.5) = "-2.5" gives
                    ' "2.5", then "-2.5". Every value in this module is written this way.
                    If matrice_changement_repere(compteur_i)(compteur_j, compteur_k) >= 0 Then
                        Print(2, Str(matrice_changement_repere(compteur_i)(compteur_j, compteur_k)).Substring(1) & "  /  ")
                    Else
                        Print(2, "-" & Str(matrice_changement_repere(compteur_i)(compteur_j, compteur_k)).Substring(1) & "  /  ")
                    End If

                    If compteur_k = 12 Then PrintLine(2)

                Next compteur_k

                ' These blank lines sit inside the row loop, so each row of the change-of-basis
                ' matrix is followed by two of them, whereas the stiffness matrix below gets them
                ' only once, after all twelve rows.
                PrintLine(2)
                PrintLine(2)

            Next compteur_j

            'boucle pour raideur_elem_local
            For compteur_j = 1 To 12
                For compteur_k = 1 To 12

                    If matrice_raideur_elementaire_local(compteur_i)(compteur_j, compteur_k) >= 0 Then
                        Print(2, Str(matrice_raideur_elementaire_local(compteur_i)(compteur_j, compteur_k)).Substring(1) & "  /  ")
                    Else
                        Print(2, "-" & Str(matrice_raideur_elementaire_local(compteur_i)(compteur_j, compteur_k)).Substring(1) & "  /  ")
                    End If

                    If compteur_k = 12 Then PrintLine(2)

                Next compteur_k
            Next compteur_j

            PrintLine(2)
            PrintLine(2)

            'boucle pour vecteur_deplacement_local
            For compteur_j = 1 To 12

                ' Only third index 1 of sauvegarde is written, one value per line for each of the
                ' bar's twelve entries.
                If sauvegarde(compteur_i, compteur_j, 1) >= 0 Then
                    PrintLine(2, Str(sauvegarde(compteur_i, compteur_j, 1)).Substring(1))
                Else
                    PrintLine(2, "-" & Str(sauvegarde(compteur_i, compteur_j, 1)).Substring(1))
                End If

            Next compteur_j

            PrintLine(2)
            PrintLine(2)

        Next compteur_i

        PrintLine(2)
        PrintLine(2)

        ' Only load vector 1, column 1, is written, one entry per unknown.
        For compteur_j = 1 To nombre_inconnues
            If vecteurs_chargements(1)(compteur_j, 1) >= 0 Then
                PrintLine(2, Str(vecteurs_chargements(1)(compteur_j, 1)).Substring(1))
            Else
                PrintLine(2, "-" & Str(vecteurs_chargements(1)(compteur_j, 1)).Substring(1))
            End If
        Next compteur_j

        PrintLine(2)
        PrintLine(2)

        'boucle pour matrice_masse_globale
        For compteur_i = 1 To nombre_inconnues
            For compteur_j = 1 To nombre_inconnues

                If matrice_masse_global(compteur_i, compteur_j) >= 0 Then
                    Print(2, Str(matrice_masse_global(compteur_i, compteur_j)).Substring(1) & "  /  ")
                Else
                    Print(2, "-" & Str(matrice_masse_global(compteur_i, compteur_j)).Substring(1) & "  /  ")
                End If

                ' These rows have nombre_inconnues columns, so the line break follows the last
                ' column instead of the twelfth.
                If compteur_j = nombre_inconnues Then PrintLine(2)

            Next compteur_j
        Next compteur_i

        FileClose(2)

    End Sub

    '    DEBUGGAGE ECRITURE DE MATRICES (pour vérification)
    ' ******************************************************
    Public Sub ecriture_matrice()

        'Exemple d'ouverture d'Excel en cliquant sur un bouton au lieu de récupérer des données de Excel dans Solveur

        Dim compteur_i%, compteur_j%
        ' Excel is driven through late binding on Object; CreateObject fails when Excel is not
        ' installed.
        Dim excel1 As Object

        'Pour que ces paramètres ne soient plus utiles, il suffit d'automatiser 
        'l'activation de la macro qui se lance une fois excel ouvert ("Solveur")


        excel1 = CreateObject("Excel.Application")
        excel1.Workbooks.Add()
        excel1.Visible = True

        For compteur_i = 1 To nombre_inconnues
            For compteur_j = 1 To nombre_inconnues
                ' Excel's Cells is 1-based like these loops, so cell (i, j) receives
                ' matrice_inversee(i, j). Each assignment is a separate call into Excel, for
                ' example 14 400 calls for 120 unknowns. The workbook stays open for the user.
                excel1.Cells(compteur_i, compteur_j).Value = matrice_inversee(compteur_i, compteur_j)

            Next compteur_j
        Next compteur_i

    End Sub

End Module
