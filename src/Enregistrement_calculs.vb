''' <summary>
''' Saves the current model to an already-open text file, one value per line, in tagged sections
''' VERSION, CODE, NOEUDS, BARRES, CHARGEMENTS and COMBINAISONS. Each list section writes its count
''' line first, then the records of its 1-based array in order. The activation code and each load's
''' type decide which lines appear, so the layout is not fixed. A message box tells the user whether
''' the save succeeded.
''' </summary>
Module Enregistrement_calculs

    ''' <summary>
    ''' Writes to file number 2 but never opens or closes it, so that number must already be open
    ''' for output before the call. If it is not, the first PrintLine throws and the failure message
    ''' is shown.
    ''' </summary>
    Public Sub enregistrement()

        Try
            Dim f As Integer
            Dim i, j As Integer

            f = 2
            PrintLine(f, "VERSION")
            PrintLine(f, version)

            PrintLine(f, "CODE")
            PrintLine(f, activation_code)

            ' Only the "CODETI" code adds two extra lines here, and only "RCC-M" adds one. Any
            ' other code adds none, so the NOEUDS tag comes straight after the code line.
            If activation_code = "CODETI" Then
                PrintLine(f, contrainte_codeti)
            End If

            If activation_code = "CODETI" Then
                PrintLine(f, ELS_CODETI)
            End If

            If activation_code = "RCC-M" Then
                PrintLine(f, ELS_RCCM)
            End If

            PrintLine(f, "NOEUDS")
            ' Str puts a leading space before a non-negative number, and Substring(1) strips it.
            ' For example, Str(12) gives " 12" and the line holds "12".
            PrintLine(f, Str(nombre_noeuds).Substring(1))

            For i = 1 To nombre_noeuds

                PrintLine(f, Str(données_noeuds(i).Numero).Substring(1))
                ' For a negative value Str adds no space, so Substring(1) removes the minus sign
                ' and the IIf puts it back. Str(-2.5) is "-2.5", Substring(1) is "2.5", and "-2.5"
                ' is written.
                PrintLine(f, IIf(données_noeuds(i).CoordX >= 0, Str(données_noeuds(i).CoordX).Substring(1), "-" + Str(données_noeuds(i).CoordX).Substring(1)))
                PrintLine(f, IIf(données_noeuds(i).CoordY >= 0, Str(données_noeuds(i).CoordY).Substring(1), "-" + Str(données_noeuds(i).CoordY).Substring(1)))
                PrintLine(f, IIf(données_noeuds(i).CoordZ >= 0, Str(données_noeuds(i).CoordZ).Substring(1), "-" + Str(données_noeuds(i).CoordZ).Substring(1)))
                PrintLine(f, données_noeuds(i).Appui)
                PrintLine(f, données_noeuds(i).normale_platine)
                PrintLine(f, données_noeuds(i).traction)
                PrintLine(f, Str(données_noeuds(i).nombre_chevilles).Substring(1))

                PrintLine(f, données_noeuds(i).axe_chevilles)
                PrintLine(f, données_noeuds(i).axe_bord)

                PrintLine(f, Str(données_noeuds(i).distance_bord_libre).Substring(1))
                PrintLine(f, Str(données_noeuds(i).l).Substring(1))
                PrintLine(f, Str(données_noeuds(i).h).Substring(1))
                PrintLine(f, Str(données_noeuds(i).a).Substring(1))
                PrintLine(f, Str(données_noeuds(i).b).Substring(1))
                PrintLine(f, Str(données_noeuds(i).ep).Substring(1))

                ' The anchor and concrete fields are written unless the code is "aucun", so with
                ' that code each node record is five lines shorter. Anything that reads the file
                ' back has to apply the same condition.
                If activation_code <> "aucun" Then

                    PrintLine(f, données_noeuds(i).type_chevilles)

                    PrintLine(f, données_noeuds(i).beton_fissure)
                    PrintLine(f, données_noeuds(i).beton_durete)
                    PrintLine(f, Str(données_noeuds(i).beton_profondeur).Substring(1))

                    PrintLine(f, données_noeuds(i).pp)
                End If
            Next i

            PrintLine(f, "BARRES")
            PrintLine(f, Str(nombre_barres).Substring(1))

            For i = 1 To nombre_barres

                PrintLine(f, Str(données_barres(i).Numero).Substring(1))
                PrintLine(f, Str(données_barres(i).Noeud1).Substring(1))
                PrintLine(f, Str(données_barres(i).Noeud2).Substring(1))

                PrintLine(f, données_barres(i).Profilé)
                PrintLine(f, données_barres(i).Liaisons)
                PrintLine(f, données_barres(i).Matériau)
                PrintLine(f, IIf(données_barres(i).Angle >= 0, Str(données_barres(i).Angle).Substring(1), "-" + Str(données_barres(i).Angle).Substring(1)))
                ' The buckling coefficient and length follow the same rule and are left out when
                ' the code is "aucun".
                If activation_code <> "aucun" Then
                    PrintLine(f, Str(données_barres(i).coef_flamb).Substring(1))
                    PrintLine(f, Str(données_barres(i).long_flamb).Substring(1))
                End If

                ' Each bar then writes two end blocks with the same thirteen-line layout: first
                ' the fields ending in 1, then those ending in 2.
                PrintLine(f, données_barres(i).type1)
                PrintLine(f, Str(données_barres(i).nombre1).Substring(1))
                PrintLine(f, données_barres(i).normale1)
                PrintLine(f, données_barres(i).orientation1)

                PrintLine(f, Str(données_barres(i).l1).Substring(1))
                PrintLine(f, Str(données_barres(i).h1).Substring(1))
                PrintLine(f, Str(données_barres(i).a1).Substring(1))
                PrintLine(f, Str(données_barres(i).b1).Substring(1))
                PrintLine(f, Str(données_barres(i).apotheme1).Substring(1))
                PrintLine(f, Str(données_barres(i).contrainte_adm_soudure1).Substring(1))
                PrintLine(f, Str(données_barres(i).contrainte_adm_traction1).Substring(1))
                PrintLine(f, Str(données_barres(i).contrainte_adm_cisaillement1).Substring(1))
                PrintLine(f, données_barres(i).diametre1)

                PrintLine(f, données_barres(i).type2)
                PrintLine(f, Str(données_barres(i).nombre2).Substring(1))
                PrintLine(f, données_barres(i).normale2)
                PrintLine(f, données_barres(i).orientation2)

                PrintLine(f, Str(données_barres(i).l2).Substring(1))
                PrintLine(f, Str(données_barres(i).h2).Substring(1))
                PrintLine(f, Str(données_barres(i).a2).Substring(1))
                PrintLine(f, Str(données_barres(i).b2).Substring(1))
                PrintLine(f, Str(données_barres(i).apotheme2).Substring(1))
                PrintLine(f, Str(données_barres(i).contrainte_adm_soudure2).Substring(1))
                PrintLine(f, Str(données_barres(i).contrainte_adm_traction2).Substring(1))
                PrintLine(f, Str(données_barres(i).contrainte_adm_cisaillement2).Substring(1))
                PrintLine(f, données_barres(i).diametre2)

            Next i

            PrintLine(f, "CHARGEMENTS")
            PrintLine(f, Str(nombre_charges).Substring(1))

            For i = 1 To nombre_charges

                PrintLine(f, Str(données_charges(i).Numero).Substring(1))
                PrintLine(f, données_charges(i).Nom)
                PrintLine(f, données_charges(i).Type)
                PrintLine(f, données_charges(i).Localisation)

                ' FX is always written. FY and FZ are skipped for a "Dilatation thermique" load,
                ' and the three moments are written only for a "Nodal" load. So a thermal load
                ' writes one component line and a nodal load writes six.
                PrintLine(f, IIf(données_charges(i).FX >= 0, Str(données_charges(i).FX).Substring(1), "-" + Str(données_charges(i).FX).Substring(1)))
                If données_charges(i).Type <> "Dilatation thermique" Then
                    PrintLine(f, IIf(données_charges(i).FY >= 0, Str(données_charges(i).FY).Substring(1), "-" + Str(données_charges(i).FY).Substring(1)))
                    PrintLine(f, IIf(données_charges(i).FZ >= 0, Str(données_charges(i).FZ).Substring(1), "-" + Str(données_charges(i).FZ).Substring(1)))
                End If

                If données_charges(i).Type = "Nodal" Then
                    PrintLine(f, IIf(données_charges(i).MX >= 0, Str(données_charges(i).MX).Substring(1), "-" + Str(données_charges(i).MX).Substring(1)))
                    PrintLine(f, IIf(données_charges(i).MY >= 0, Str(données_charges(i).MY).Substring(1), "-" + Str(données_charges(i).MY).Substring(1)))
                    PrintLine(f, IIf(données_charges(i).MZ >= 0, Str(données_charges(i).MZ).Substring(1), "-" + Str(données_charges(i).MZ).Substring(1)))
                End If

                ' The level line also depends on the code and is left out when the code is
                ' "aucun".
                If activation_code <> "aucun" Then
                    PrintLine(f, données_charges(i).niveau)
                End If

            Next i

            PrintLine(f, "COMBINAISONS")
            PrintLine(f, Str(nombre_combis).Substring(1))
            ' The column count comes before the grid, and every row then writes exactly that many
            ' lines, so rows can be read back in fixed-size groups.
            PrintLine(f, Str(nombre_colonnes_dans_combis).Substring(1))

            For i = 1 To nombre_combis
                For j = 1 To nombre_colonnes_dans_combis
                    ' Column 2 and the last column are written as they are, and every other column
                    ' is treated as a number. For example, with five columns, columns 1, 3 and 4
                    ' get the sign handling and columns 2 and 5 do not.
                    If j = 2 Or j = nombre_colonnes_dans_combis Then
                        PrintLine(f, données_combis(i, j))
                    Else
                        ' An empty cell becomes an empty line so the row keeps its length. A
                        ' non-empty cell that CDbl cannot convert throws and ends the save in the
                        ' Catch.
                        If CStr(données_combis(i, j)) <> "" Then
                            PrintLine(f, IIf(CDbl(données_combis(i, j)) >= 0, Str(données_combis(i, j)).Substring(1), "-" + Str(données_combis(i, j)).Substring(1)))
                        Else
                            PrintLine(f, "")
                        End If
                    End If
                Next j
            Next i

            ' Reached only when every line was written without an exception.
            MsgBox("Enregistrement OK.")

            ' Leaves the block straight away, skipping the Catch. The Finally block is empty.
            Exit Try

        Catch
            ' Any exception from any write lands here. Lines already written before the failure
            ' are not removed by this routine.
            MsgBox("L'enregistrement ne s'est pas passé correctement. Vérifiez que vos données sont correctes en lançant au préalable le calcul.")

        Finally

        End Try

    End Sub

End Module
