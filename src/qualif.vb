''' <summary>
''' Runs a fixed series of model files through the program's own solver and copies selected results
''' into an Excel workbook, so that each case can be compared with its expected values. cas_test
''' starts Excel through late-bound COM and opens qualif.xls. For each case it sets chemin_fichier
''' and, where needed, the shared flags energie_cisaillement, analyse_modale and modale_nombre, then
''' calls lancement_qualif. That call reads the file, loads the data form, checks the data and
''' solves. The results come back only through shared arrays (resultats_*, matrice_diagonalisee),
''' which the next call overwrites, so each case's cells must be written before the next file is
''' launched.
''' </summary>
Module Qualif
    Public Sub cas_test()

        ' Set for the whole batch and cleared only after the final MsgBox.
        qualification = True

        ' Closed before the batch starts, since every case reloads and solves a new model.
        Graphique.Close()

        ' ouvrir d'abord qualif.xls
        Dim i As Integer
        Dim xlapp, xlbooks
        ' Late binding: xlapp and xlbooks have no declared type, so every Sheets and Cells call
        ' below is resolved at run time. This needs Excel registered for COM on the machine.
        xlapp = CreateObject("Excel.Application")
        xlbooks = xlapp.Workbooks
        ' The workbook must sit next to the executable and contain every sheet name used below, or
        ' the first write to a missing sheet fails.
        xlbooks.Open(Application.StartupPath & "\qualif.xls")
        ' Excel stays visible, so the cells can be watched filling in as each case finishes.
        xlapp.Visible = True


        '                 VALIDATION STATIQUE
        '                ====================

        '                SSLL01 - ISOSTATISME
        ' =====================================================

        chemin_fichier = Application.StartupPath & "\validation\validation STATIQUE\SSLL01.flm"
        ' Each case follows the same pattern. chemin_fichier must be set before this call, and the
        ' shared result arrays are read straight after it.
        lancement_qualif()

        ' Only column 4 of the sheet is written. Row 2 onward holds one computed quantity per row.
        xlapp.Sheets("SSLL01").Cells(2, 4).Value = resultats_reactions(1, 4).FY

        xlapp.Sheets("SSLL01").Cells(3, 4).Value = resultats_efforts(2, 2, 4).Fw

        ' Moments are divided by 1000 before writing, so a stored -45000 is negated and written as
        ' 45.
        xlapp.Sheets("SSLL01").Cells(4, 4).Value = -resultats_efforts(2, 2, 4).Mv / 1000

        xlapp.Sheets("SSLL01").Cells(5, 4).Value = resultats_deplacements(3, 4).DZ

        'SSLL02 - ISOSTATISME
        ' =====================================================

        chemin_fichier = Application.StartupPath & "\validation\validation STATIQUE\SSLL02.flm"
        ' Set before SSLL02's launch and set back to False before SSLL03, so only this case runs
        ' with it on.
        energie_cisaillement = True

        lancement_qualif()

        xlapp.Sheets("SSLL02").Cells(2, 4).Value = resultats_deplacements(2, 1).DZ

        'SSLL03 - ISOSTATISME
        ' =====================================================

        chemin_fichier = Application.StartupPath & "\validation\validation STATIQUE\SSLL03.flm"
        energie_cisaillement = False

        lancement_qualif()

        ' Here the moment is written without negation, unlike SSLL01, so the sign written follows
        ' the stored value directly.
        xlapp.Sheets("SSLL03").Cells(2, 4).Value = resultats_efforts(3, 1, 1).Mv / 1000

        xlapp.Sheets("SSLL03").Cells(3, 4).Value = resultats_deplacements(3, 1).DZ

        xlapp.Sheets("SSLL03").Cells(4, 4).Value = resultats_reactions(2, 1).FZ

        'SSLL04 - ISOSTATIQUE (Efforts ,reactions et déplacements)
        ' =====================================================

        chemin_fichier = Application.StartupPath & "\validation\validation STATIQUE\SSLL04.flm"


        lancement_qualif()

        ' The three moments of the same result entry fill rows 2 to 4. The displacements and
        ' rotations of the first two result entries fill rows 5 to 13.
        xlapp.Sheets("SSLL04").Cells(2, 4).Value = -resultats_efforts(1, 1, 1).Mv / 1000

        xlapp.Sheets("SSLL04").Cells(3, 4).Value = resultats_efforts(1, 1, 1).Mu / 1000

        xlapp.Sheets("SSLL04").Cells(4, 4).Value = resultats_efforts(1, 1, 1).Mw / 1000

        xlapp.Sheets("SSLL04").Cells(5, 4).Value = resultats_deplacements(1, 1).DX

        xlapp.Sheets("SSLL04").Cells(6, 4).Value = resultats_deplacements(1, 1).DY

        xlapp.Sheets("SSLL04").Cells(7, 4).Value = resultats_deplacements(1, 1).DZ

        xlapp.Sheets("SSLL04").Cells(8, 4).Value = resultats_deplacements(1, 1).RX

        xlapp.Sheets("SSLL04").Cells(9, 4).Value = resultats_deplacements(1, 1).RY

        xlapp.Sheets("SSLL04").Cells(10, 4).Value = resultats_deplacements(1, 1).RZ

        xlapp.Sheets("SSLL04").Cells(11, 4).Value = resultats_deplacements(2, 1).DX

        xlapp.Sheets("SSLL04").Cells(12, 4).Value = resultats_deplacements(2, 1).DY

        xlapp.Sheets("SSLL04").Cells(13, 4).Value = resultats_deplacements(2, 1).DZ

        'SSLL05 - ISOSTATISME
        ' =====================================================

        chemin_fichier = Application.StartupPath & "\validation\validation STATIQUE\SSLL05.flm"


        lancement_qualif()

        xlapp.Sheets("SSLL05").Cells(2, 4).Value = resultats_deplacements(2, 1).DZ

        xlapp.Sheets("SSLL05").Cells(3, 4).Value = resultats_deplacements(3, 1).DZ

        xlapp.Sheets("SSLL05").Cells(4, 4).Value = resultats_reactions(1, 1).FZ

        ' Each reaction moment is negated and divided by 1000, so a stored 12000 is written as
        ' -12.
        xlapp.Sheets("SSLL05").Cells(5, 4).Value = -resultats_reactions(1, 1).MX / 1000

        xlapp.Sheets("SSLL05").Cells(6, 4).Value = resultats_reactions(2, 1).FZ

        xlapp.Sheets("SSLL05").Cells(7, 4).Value = -resultats_reactions(2, 1).MX / 1000

        'SSLL06 - ISOSTATIQUE (déplacements)
        ' =====================================================

        chemin_fichier = Application.StartupPath & "\validation\validation STATIQUE\SSLL06-01.flm"


        lancement_qualif()

        ' SSLL06 is solved twice from two files. The first run fills column 4 and the second
        ' (SSLL06-02) fills column 5 of the same rows, so the two variants sit side by side.
        xlapp.Sheets("SSLL06").Cells(2, 4).Value = resultats_deplacements(1, 1).DY

        xlapp.Sheets("SSLL06").Cells(3, 4).Value = resultats_deplacements(1, 1).DZ

        xlapp.Sheets("SSLL06").Cells(4, 4).Value = resultats_deplacements(1, 1).RX

        chemin_fichier = Application.StartupPath & "\validation\validation STATIQUE\SSLL06-02.flm"


        lancement_qualif()

        xlapp.Sheets("SSLL06").Cells(2, 5).Value = resultats_deplacements(1, 1).DY

        xlapp.Sheets("SSLL06").Cells(3, 5).Value = resultats_deplacements(1, 1).DZ

        xlapp.Sheets("SSLL06").Cells(4, 5).Value = resultats_deplacements(1, 1).RX

        'SSLL07 - ISOSTATIQUE (N , N)
        ' =====================================================

        chemin_fichier = Application.StartupPath & "\validation\validation STATIQUE\SSLL07.flm"


        lancement_qualif()

        xlapp.Sheets("SSLL07").Cells(2, 4).Value = resultats_deplacements(19, 1).DX

        ' Averages the absolute values of two entries and divides by 1000 in one step. For
        ' example, 30000 and 34000 give 64000 / 2000 = 32.
        xlapp.Sheets("SSLL07").Cells(3, 4).Value = (Math.Abs(resultats_efforts(3, 2, 1).Mu) + Math.Abs(resultats_efforts(4, 1, 1).Mu)) / 2000

        ' Same averaging as the previous row but for Mw, with the result negated. For example,
        ' 30000 and 34000 give -32.
        xlapp.Sheets("SSLL07").Cells(4, 4).Value = -(Math.Abs(resultats_efforts(3, 2, 1).Mw) + Math.Abs(resultats_efforts(4, 1, 1).Mw)) / 2000

        'SSLL08 - ISOSTATIQUE (N,T,M)
        ' =====================================================

        chemin_fichier = Application.StartupPath & "\validation\validation STATIQUE\SSLL08.flm"


        lancement_qualif()

        xlapp.Sheets("SSLL08").Cells(2, 4).Value = resultats_deplacements(37, 1).RX

        xlapp.Sheets("SSLL08").Cells(3, 4).Value = resultats_deplacements(1, 1).RX

        xlapp.Sheets("SSLL08").Cells(4, 4).Value = resultats_deplacements(1, 1).DY

        xlapp.Sheets("SSLL08").Cells(5, 4).Value = resultats_deplacements(19, 1).DZ

        'SSLL09 - ISOSTATIQUE (N)
        ' =====================================================

        chemin_fichier = Application.StartupPath & "\validation\validation STATIQUE\SSLL09.flm"


        lancement_qualif()

        xlapp.Sheets("SSLL09").Cells(2, 4).Value = resultats_deplacements(2, 1).DZ

        ' Stresses are negated before writing, so a stored -150 appears as 150.
        xlapp.Sheets("SSLL09").Cells(3, 4).Value = -resultats_contraintes(1, 1, 1).Axial

        xlapp.Sheets("SSLL09").Cells(4, 4).Value = -resultats_contraintes(2, 1, 1).Axial

        ' SSLL10
        chemin_fichier = Application.StartupPath & "\validation\validation STATIQUE\SSLL10.flm"


        lancement_qualif()

        ' SSLL10 reads its results with third index 3. That is the index used for every entry of
        ' this case.
        xlapp.Sheets("SSLL10").Cells(2, 4).Value = resultats_deplacements(1, 3).RX

        xlapp.Sheets("SSLL10").Cells(3, 4).Value = -resultats_efforts(1, 1, 3).Mv / 1000

        xlapp.Sheets("SSLL10").Cells(4, 4).Value = -resultats_efforts(2, 1, 3).Mw / 1000

        xlapp.Sheets("SSLL10").Cells(5, 4).Value = resultats_efforts(3, 1, 3).Mv / 1000

        xlapp.Sheets("SSLL10").Cells(6, 4).Value = resultats_efforts(5, 1, 3).Mw / 1000

        ' SSLL11
        chemin_fichier = Application.StartupPath & "\validation\validation STATIQUE\SSLL11.flm"


        lancement_qualif()

        xlapp.Sheets("SSLL11").Cells(2, 4).Value = resultats_deplacements(3, 1).DY

        xlapp.Sheets("SSLL11").Cells(3, 4).Value = resultats_deplacements(3, 1).DZ

        xlapp.Sheets("SSLL11").Cells(4, 4).Value = resultats_deplacements(4, 1).DY

        xlapp.Sheets("SSLL11").Cells(5, 4).Value = resultats_deplacements(4, 1).DZ

        chemin_fichier = Application.StartupPath & "\validation\validation STATIQUE\SSLL13.flm"
        ' Switched on just before SSLL13 and switched off before SSLL14.
        energie_cisaillement = True
        ' SSLL13
        lancement_qualif()


        ' This case reads Fu of result entry (7, 2, 3) and the moment of entry (2, 2, 3). Both are
        ' taken after the same solve.
        xlapp.Sheets("SSLL13").Cells(2, 4).Value = resultats_efforts(7, 2, 3).Fu

        xlapp.Sheets("SSLL13").Cells(3, 4).Value = -resultats_efforts(2, 2, 3).Mv / 1000

        xlapp.Sheets("SSLL13").Cells(4, 4).Value = resultats_deplacements(2, 3).DZ

        chemin_fichier = Application.StartupPath & "\validation\validation STATIQUE\SSLL14.flm"
        energie_cisaillement = False
        ' SSLL14
        lancement_qualif()

        xlapp.Sheets("SSLL14").Cells(2, 4).Value = resultats_reactions(1, 4).FZ

        xlapp.Sheets("SSLL14").Cells(3, 4).Value = resultats_reactions(1, 4).FY

        xlapp.Sheets("SSLL14").Cells(4, 4).Value = resultats_deplacements(3, 4).DZ

        '            VALIDATION MODALE
        '            =================
        ' SDLL02
        chemin_fichier = Application.StartupPath & "\validation\validation MODALE\SDLL02.flm"

        ' From here the cases read matrice_diagonalisee instead of the static result arrays.
        ' modale_nombre is set before each launch, and the loops read only diagonal indices up to
        ' that count.
        analyse_modale = True
        modale_nombre = 8

        lancement_qualif()

        For i = 1 To 8
            ' Converts each diagonal entry d to a frequency sqrt(1000 / d) / (2π). For example, d
            ' = 0.2533 gives sqrt(3948) ≈ 62.83, and 62.83 / 2π ≈ 10. Mode i goes to row i + 1,
            ' column 3.
            xlapp.Sheets("SDLL02").Cells(1 + i, 3).Value = Math.Sqrt(1000 / matrice_diagonalisee(i, i)) / 2 / 3.141592653589793
        Next

        ' SDLL04
        chemin_fichier = Application.StartupPath & "\validation\validation MODALE\SDLL04.flm"

        ' The earlier value of 8 would remain if this line were dropped, so each modal case sets
        ' its own count.
        modale_nombre = 2

        lancement_qualif()

        For i = 1 To 2
            xlapp.Sheets("SDLL04").Cells(1 + i, 3).Value = Math.Sqrt(1000 / matrice_diagonalisee(i, i)) / 2 / 3.141592653589793
        Next

        ' SDLL09
        chemin_fichier = Application.StartupPath & "\validation\validation MODALE\SDLL09.flm"

        modale_nombre = 6

        lancement_qualif()

        ' Modes 1 to 4 go to rows 2 to 5. Mode 6 then goes to row 6, so mode 5 is not written.
        For i = 1 To 4
            xlapp.Sheets("SDLL09").Cells(1 + i, 3).Value = Math.Sqrt(1000 / matrice_diagonalisee(i, i)) / 2 / 3.141592653589793
        Next

        ' Row 6 receives mode 6 and not mode 5, since the loop above stops at 4.
        xlapp.Sheets("SDLL09").Cells(6, 3).Value = Math.Sqrt(1000 / matrice_diagonalisee(6, 6)) / 2 / 3.141592653589793

        ' SDLL14
        chemin_fichier = Application.StartupPath & "\validation\validation MODALE\SDLL14.flm"

        modale_nombre = 4

        lancement_qualif()

        For i = 1 To 4
            xlapp.Sheets("SDLL14").Cells(1 + i, 3).Value = Math.Sqrt(1000 / matrice_diagonalisee(i, i)) / 2 / 3.141592653589793
        Next

        ' SDLL15
        chemin_fichier = Application.StartupPath & "\validation\validation MODALE\SDLL15-1.flm"

        modale_nombre = 10

        lancement_qualif()

        ' SDLL15 spans two runs on one sheet. The first file's ten modes fill rows 2 to 11.
        For i = 1 To 10
            xlapp.Sheets("SDLL15").Cells(1 + i, 3).Value = Math.Sqrt(1000 / matrice_diagonalisee(i, i)) / 2 / 3.141592653589793
        Next

        chemin_fichier = Application.StartupPath & "\validation\validation MODALE\SDLL15-2.flm"

        modale_nombre = 9

        lancement_qualif()

        ' The second SDLL15 file writes modes 1 to 6 into rows 15 to 20.
        For i = 1 To 6
            xlapp.Sheets("SDLL15").Cells(14 + i, 3).Value = Math.Sqrt(1000 / matrice_diagonalisee(i, i)) / 2 / 3.141592653589793
        Next

        ' Modes 8 and 9 go to rows 21 and 22 (13 + i), so mode 7 is skipped and the row run
        ' continues straight on from row 20.
        For i = 8 To 9
            xlapp.Sheets("SDLL15").Cells(13 + i, 3).Value = Math.Sqrt(1000 / matrice_diagonalisee(i, i)) / 2 / 3.141592653589793
        Next

        'SDLL132

        chemin_fichier = Application.StartupPath & "\validation\validation MODALE\SDLL132.flm"

        modale_nombre = 14

        lancement_qualif()

        For i = 1 To 7
            ' Modes 1 to 7 fill rows 2 to 8.
            xlapp.Sheets("SDLL132").Cells(1 + i, 3).Value = Math.Sqrt(1000 / matrice_diagonalisee(i, i)) / 2 / 3.141592653589793
        Next

        For i = 13 To 14
            ' Modes 13 and 14 go to rows 9 and 10 (i - 4), directly after mode 7. Modes 8 to 12
            ' are not written.
            xlapp.Sheets("SDLL132").Cells(i - 4, 3).Value = Math.Sqrt(1000 / matrice_diagonalisee(i, i)) / 2 / 3.141592653589793
        Next

        'SDLX01

        chemin_fichier = Application.StartupPath & "\validation\validation MODALE\SDLX01.flm"

        modale_nombre = 13

        lancement_qualif()

        For i = 1 To 13
            xlapp.Sheets("SDLX01").Cells(1 + i, 3).Value = Math.Sqrt(1000 / matrice_diagonalisee(i, i)) / 2 / 3.141592653589793
        Next

        ' SDLX02
        chemin_fichier = Application.StartupPath & "\validation\validation MODALE\SDLX02.flm"

        modale_nombre = 9

        lancement_qualif()

        For i = 1 To 9
            xlapp.Sheets("SDLX02").Cells(1 + i, 3).Value = Math.Sqrt(1000 / matrice_diagonalisee(i, i)) / 2 / 3.141592653589793
        Next



        'VM50
        chemin_fichier = Application.StartupPath & "\validation\validation MODALE\VM50.flm"
        modale_nombre = 1
        lancement_qualif()
        ' These last modal cases write to sheets named in words rather than by case code. Each
        ' writes only the modes it needs, such as modes 1 and 3 for the clamped beam.
        xlapp.Sheets("Poutre appuyée").Cells(2, 3).Value = Math.Sqrt(1000 / matrice_diagonalisee(1, 1)) / 2 / 3.141592653589793

        chemin_fichier = Application.StartupPath & "\validation\validation MODALE\analyse modale poutre encastrée.flm"
        modale_nombre = 3
        lancement_qualif()
        xlapp.Sheets("Poutre encastrée").Cells(2, 3).Value = Math.Sqrt(1000 / matrice_diagonalisee(1, 1)) / 2 / 3.141592653589793
        xlapp.Sheets("Poutre encastrée").Cells(3, 3).Value = Math.Sqrt(1000 / matrice_diagonalisee(3, 3)) / 2 / 3.141592653589793

        chemin_fichier = Application.StartupPath & "\validation\validation MODALE\analyse modale portique articulé.flm"
        modale_nombre = 2
        lancement_qualif()
        xlapp.Sheets("Portique articulé").Cells(2, 3).Value = Math.Sqrt(1000 / matrice_diagonalisee(1, 1)) / 2 / 3.141592653589793

        ' ****************************************************************************************
        '                        VALIDATION ROBOT
        ' ****************************************************************************************

        'ROBOT01
        '========

        chemin_fichier = Application.StartupPath & "\validation\validation ROBOT\garsavik-01.flm"
        ' The ROBOT cases read both reactions and frequencies from the same solve, so
        ' analyse_modale is set here with ten modes.
        analyse_modale = True
        modale_nombre = 10
        lancement_qualif()

        For i = 1 To 5
            ' Row i + 1 takes reaction entry i of load index 9. Columns 10 to 12 hold forces as
            ' stored, and columns 13 to 15 hold moments divided by 1000.
            xlapp.Sheets("ROBOT01").Cells(i + 1, 10).Value = resultats_reactions(i, 9).FX
            xlapp.Sheets("ROBOT01").Cells(i + 1, 11).Value = resultats_reactions(i, 9).FY
            xlapp.Sheets("ROBOT01").Cells(i + 1, 12).Value = resultats_reactions(i, 9).FZ
            xlapp.Sheets("ROBOT01").Cells(i + 1, 13).Value = resultats_reactions(i, 9).MX / 1000
            xlapp.Sheets("ROBOT01").Cells(i + 1, 14).Value = resultats_reactions(i, 9).MY / 1000
            xlapp.Sheets("ROBOT01").Cells(i + 1, 15).Value = resultats_reactions(i, 9).MZ / 1000
        Next


        For i = 1 To 10
            ' The frequencies start at row 10 for this sheet. The row offset differs per ROBOT
            ' sheet (i + 5, i + 8, i + 9, i + 12), so each offset must match its own sheet layout.
            xlapp.Sheets("ROBOT01").Cells(i + 9, 5).Value = Math.Sqrt(1000 / matrice_diagonalisee(i, i)) / 2 / 3.141592653589793
        Next

        'ROBOT02
        '=======

        chemin_fichier = Application.StartupPath & "\validation\validation ROBOT\garsavik-02-2.flm"
        lancement_qualif()

        ' A loop over a single value: only reaction entry 1 is written for ROBOT02.
        For i = 1 To 1
            xlapp.Sheets("ROBOT02").Cells(i + 1, 10).Value = resultats_reactions(i, 5).FX
            xlapp.Sheets("ROBOT02").Cells(i + 1, 11).Value = resultats_reactions(i, 5).FY
            xlapp.Sheets("ROBOT02").Cells(i + 1, 12).Value = resultats_reactions(i, 5).FZ
            xlapp.Sheets("ROBOT02").Cells(i + 1, 13).Value = resultats_reactions(i, 5).MX / 1000
            xlapp.Sheets("ROBOT02").Cells(i + 1, 14).Value = resultats_reactions(i, 5).MY / 1000
            xlapp.Sheets("ROBOT02").Cells(i + 1, 15).Value = resultats_reactions(i, 5).MZ / 1000
        Next

        For i = 1 To 10
            xlapp.Sheets("ROBOT02").Cells(i + 5, 5).Value = Math.Sqrt(1000 / matrice_diagonalisee(i, i)) / 2 / 3.141592653589793
        Next

        ' ROBOT03
        chemin_fichier = Application.StartupPath & "\validation\validation ROBOT\garsavik-03.flm"
        lancement_qualif()

        For i = 1 To 4
            xlapp.Sheets("ROBOT03").Cells(i + 1, 10).Value = resultats_reactions(i, 5).FX
            xlapp.Sheets("ROBOT03").Cells(i + 1, 11).Value = resultats_reactions(i, 5).FY
            xlapp.Sheets("ROBOT03").Cells(i + 1, 12).Value = resultats_reactions(i, 5).FZ
            xlapp.Sheets("ROBOT03").Cells(i + 1, 13).Value = resultats_reactions(i, 5).MX / 1000
            xlapp.Sheets("ROBOT03").Cells(i + 1, 14).Value = resultats_reactions(i, 5).MY / 1000
            xlapp.Sheets("ROBOT03").Cells(i + 1, 15).Value = resultats_reactions(i, 5).MZ / 1000
        Next


        For i = 1 To 10
            xlapp.Sheets("ROBOT03").Cells(i + 8, 5).Value = Math.Sqrt(1000 / matrice_diagonalisee(i, i)) / 2 / 3.141592653589793
        Next

        ' ROBOT04
        chemin_fichier = Application.StartupPath & "\validation\validation ROBOT\garsavik-04.flm"
        lancement_qualif()

        For i = 1 To 4
            xlapp.Sheets("ROBOT04").Cells(i + 1, 10).Value = resultats_reactions(i, 5).FX
            xlapp.Sheets("ROBOT04").Cells(i + 1, 11).Value = resultats_reactions(i, 5).FY
            xlapp.Sheets("ROBOT04").Cells(i + 1, 12).Value = resultats_reactions(i, 5).FZ
            xlapp.Sheets("ROBOT04").Cells(i + 1, 13).Value = resultats_reactions(i, 5).MX / 1000
            xlapp.Sheets("ROBOT04").Cells(i + 1, 14).Value = resultats_reactions(i, 5).MY / 1000
            xlapp.Sheets("ROBOT04").Cells(i + 1, 15).Value = resultats_reactions(i, 5).MZ / 1000
        Next


        For i = 1 To 10
            xlapp.Sheets("ROBOT04").Cells(i + 8, 5).Value = Math.Sqrt(1000 / matrice_diagonalisee(i, i)) / 2 / 3.141592653589793
        Next

        ' ROBOT05
        chemin_fichier = Application.StartupPath & "\validation\validation ROBOT\garsavik-05.flm"
        lancement_qualif()

        For i = 1 To 4
            ' ROBOT05 reads its reactions at second index 3, unlike the index 5 of ROBOT03 and
            ' ROBOT04.
            xlapp.Sheets("ROBOT05").Cells(i + 1, 10).Value = resultats_reactions(i, 3).FX
            xlapp.Sheets("ROBOT05").Cells(i + 1, 11).Value = resultats_reactions(i, 3).FY
            xlapp.Sheets("ROBOT05").Cells(i + 1, 12).Value = resultats_reactions(i, 3).FZ
            xlapp.Sheets("ROBOT05").Cells(i + 1, 13).Value = resultats_reactions(i, 3).MX / 1000
            xlapp.Sheets("ROBOT05").Cells(i + 1, 14).Value = resultats_reactions(i, 3).MY / 1000
            xlapp.Sheets("ROBOT05").Cells(i + 1, 15).Value = resultats_reactions(i, 3).MZ / 1000
        Next


        For i = 1 To 10
            xlapp.Sheets("ROBOT05").Cells(i + 8, 5).Value = Math.Sqrt(1000 / matrice_diagonalisee(i, i)) / 2 / 3.141592653589793
        Next

        chemin_fichier = Application.StartupPath & "\validation\validation ROBOT\garsavik-06.flm"


        ' Set again with the same values as for ROBOT01 before garsavik-06.
        analyse_modale = True
        modale_nombre = 10
        lancement_qualif()

        For i = 1 To 5
            xlapp.Sheets("ROBOT06").Cells(i + 1, 10).Value = resultats_reactions(i, 7).FX
            xlapp.Sheets("ROBOT06").Cells(i + 1, 11).Value = resultats_reactions(i, 7).FY
            xlapp.Sheets("ROBOT06").Cells(i + 1, 12).Value = resultats_reactions(i, 7).FZ
            xlapp.Sheets("ROBOT06").Cells(i + 1, 13).Value = resultats_reactions(i, 7).MX / 1000
            xlapp.Sheets("ROBOT06").Cells(i + 1, 14).Value = resultats_reactions(i, 7).MY / 1000
            xlapp.Sheets("ROBOT06").Cells(i + 1, 15).Value = resultats_reactions(i, 7).MZ / 1000
        Next


        For i = 1 To 10
            xlapp.Sheets("ROBOT06").Cells(i + 9, 5).Value = Math.Sqrt(1000 / matrice_diagonalisee(i, i)) / 2 / 3.141592653589793
        Next

        ' ROBOT07
        chemin_fichier = Application.StartupPath & "\validation\validation ROBOT\garsavik-07.flm"
        lancement_qualif()

        For i = 1 To 4
            ' ROBOT07 uses second index 4 for its four reaction rows.
            xlapp.Sheets("ROBOT07").Cells(i + 1, 10).Value = resultats_reactions(i, 4).FX
            xlapp.Sheets("ROBOT07").Cells(i + 1, 11).Value = resultats_reactions(i, 4).FY
            xlapp.Sheets("ROBOT07").Cells(i + 1, 12).Value = resultats_reactions(i, 4).FZ
            xlapp.Sheets("ROBOT07").Cells(i + 1, 13).Value = resultats_reactions(i, 4).MX / 1000
            xlapp.Sheets("ROBOT07").Cells(i + 1, 14).Value = resultats_reactions(i, 4).MY / 1000
            xlapp.Sheets("ROBOT07").Cells(i + 1, 15).Value = resultats_reactions(i, 4).MZ / 1000
        Next


        For i = 1 To 10
            xlapp.Sheets("ROBOT07").Cells(i + 8, 5).Value = Math.Sqrt(1000 / matrice_diagonalisee(i, i)) / 2 / 3.141592653589793
        Next

        ' Garsavik-08
        energie_cisaillement = True
        ' Shear energy is on for garsavik-08 only and is cleared before garsavik-09.
        chemin_fichier = Application.StartupPath & "\validation\validation ROBOT\garsavik-08.flm"
        lancement_qualif()

        For i = 1 To 4
            ' Same layout as ROBOT03 and ROBOT04, but this run is solved with energie_cisaillement
            ' set.
            xlapp.Sheets("ROBOT08").Cells(i + 1, 10).Value = resultats_reactions(i, 5).FX
            xlapp.Sheets("ROBOT08").Cells(i + 1, 11).Value = resultats_reactions(i, 5).FY
            xlapp.Sheets("ROBOT08").Cells(i + 1, 12).Value = resultats_reactions(i, 5).FZ
            xlapp.Sheets("ROBOT08").Cells(i + 1, 13).Value = resultats_reactions(i, 5).MX / 1000
            xlapp.Sheets("ROBOT08").Cells(i + 1, 14).Value = resultats_reactions(i, 5).MY / 1000
            xlapp.Sheets("ROBOT08").Cells(i + 1, 15).Value = resultats_reactions(i, 5).MZ / 1000
        Next

        For i = 1 To 10
            xlapp.Sheets("ROBOT08").Cells(i + 8, 5).Value = Math.Sqrt(1000 / matrice_diagonalisee(i, i)) / 2 / 3.141592653589793
        Next

        ' Garsavik-09
        energie_cisaillement = False
        chemin_fichier = Application.StartupPath & "\validation\validation ROBOT\garsavik-09.flm"
        lancement_qualif()

        For i = 1 To 8
            ' ROBOT09 has eight reaction rows (2 to 9) at second index 7, and its frequencies
            ' start lower, at row 13.
            xlapp.Sheets("ROBOT09").Cells(i + 1, 10).Value = resultats_reactions(i, 7).FX
            xlapp.Sheets("ROBOT09").Cells(i + 1, 11).Value = resultats_reactions(i, 7).FY
            xlapp.Sheets("ROBOT09").Cells(i + 1, 12).Value = resultats_reactions(i, 7).FZ
            xlapp.Sheets("ROBOT09").Cells(i + 1, 13).Value = resultats_reactions(i, 7).MX / 1000
            xlapp.Sheets("ROBOT09").Cells(i + 1, 14).Value = resultats_reactions(i, 7).MY / 1000
            xlapp.Sheets("ROBOT09").Cells(i + 1, 15).Value = resultats_reactions(i, 7).MZ / 1000
        Next

        For i = 1 To 10
            xlapp.Sheets("ROBOT09").Cells(i + 12, 5).Value = Math.Sqrt(1000 / matrice_diagonalisee(i, i)) / 2 / 3.141592653589793
        Next

        ' ****************************************************************************************
        '                        VALIDATION ANCRAGE
        ' ****************************************************************************************

        For i = 1 To 28
            ' Maps i to a file name. Values 1 to 9 give a leading zero ("type01" to "type09"), 10
            ' to 20 give the number itself, and 21 gives "type20bis".
            If i <= 9 Then
                chemin_fichier = Application.StartupPath & "\validation\validation ancrage\ancrage-type0" & i & ".flm"
            End If
            If i >= 10 And i <= 20 Then
                chemin_fichier = Application.StartupPath & "\validation\validation ancrage\ancrage-type" & i & ".flm"
            End If
            If i = 21 Then
                chemin_fichier = Application.StartupPath & "\validation\validation ancrage\ancrage-type20bis.flm"
            End If
            If i >= 22 Then
                ' Here & binds more loosely than -, so i - 1 is computed first. i = 22 gives
                ' "ancrage-type21.flm" and i = 28 gives "ancrage-type27.flm".
                chemin_fichier = Application.StartupPath & "\validation\validation ancrage\ancrage-type" & i - 1 & ".flm"
            End If
            lancement_qualif()
            ' Each anchor case writes one row at 4 * i, so case 1 lands in row 4 and case 28 in
            ' row 112. Every value is rounded to two decimals.
            xlapp.Sheets("Ancrage").Cells(4 * i, 2).Value = Math.Round(resultats_reactions(1, 1).rtels, 2)
            xlapp.Sheets("Ancrage").Cells(4 * i, 3).Value = Math.Round(resultats_reactions(1, 1).rcels, 2)
            xlapp.Sheets("Ancrage").Cells(4 * i, 4).Value = Math.Round(resultats_reactions(1, 1).rels, 2)
            ' Columns 5 to 12 read the second reaction index, while columns 2 to 4 read the first.
            xlapp.Sheets("Ancrage").Cells(4 * i, 5).Value = Math.Round(resultats_reactions(1, 2).rt1elu, 2)
            xlapp.Sheets("Ancrage").Cells(4 * i, 6).Value = Math.Round(resultats_reactions(1, 2).rt2elu, 2)
            xlapp.Sheets("Ancrage").Cells(4 * i, 7).Value = Math.Round(resultats_reactions(1, 2).rt3elu, 2)
            xlapp.Sheets("Ancrage").Cells(4 * i, 8).Value = Math.Round(resultats_reactions(1, 2).rt4elu, 2)
            xlapp.Sheets("Ancrage").Cells(4 * i, 9).Value = Math.Round(resultats_reactions(1, 2).rc1elu, 2)
            xlapp.Sheets("Ancrage").Cells(4 * i, 10).Value = Math.Round(resultats_reactions(1, 2).rc2elu, 2)
            xlapp.Sheets("Ancrage").Cells(4 * i, 11).Value = Math.Round(resultats_reactions(1, 2).rc3elu, 2)
            xlapp.Sheets("Ancrage").Cells(4 * i, 12).Value = Math.Round(resultats_reactions(1, 2).relu, 2)
            ' Columns 13 and 14 hold the ratio totale_calcul / totale_adm for reaction indexes 1
            ' and 2. For example, 45 / 60 gives 0.75.
            xlapp.Sheets("Ancrage").Cells(4 * i, 13).Value = Math.Round(resultats_reactions(1, 1).totale_calcul / resultats_reactions(1, 1).totale_adm, 2)
            xlapp.Sheets("Ancrage").Cells(4 * i, 14).Value = Math.Round(resultats_reactions(1, 2).totale_calcul / resultats_reactions(1, 2).totale_adm, 2)
        Next

        ' ****************************************************************************************
        '                        VALIDATION ASSEMBLAGE
        ' ****************************************************************************************

        For i = 1 To 9
            ' Types 1 to 9 use a zero-padded name ("assemblage-type01.flm" and so on). Each writes
            ' three bolt ratios into row 4 * i, columns 2 to 4.
            chemin_fichier = Application.StartupPath & "\validation\validation assemblage\assemblage-type0" & i & ".flm"
            lancement_qualif()
            xlapp.Sheets("Assemblage").Cells(4 * i, 2).Value = Math.Round(resultats_efforts(1, 2, 5).ratio_boulon_traction, 2)
            xlapp.Sheets("Assemblage").Cells(4 * i, 3).Value = Math.Round(resultats_efforts(1, 2, 5).ratio_boulon_cisaillement, 2)
            xlapp.Sheets("Assemblage").Cells(4 * i, 4).Value = Math.Round(resultats_efforts(1, 2, 5).ratio_boulon_combine, 2)
        Next

        For i = 10 To 18
            ' Types 10 to 18 use the bare number and write only the weld ratio into column 2, at
            ' rows 40 to 72.
            chemin_fichier = Application.StartupPath & "\validation\validation assemblage\assemblage-type" & i & ".flm"
            lancement_qualif()
            xlapp.Sheets("Assemblage").Cells(4 * i, 2).Value = Math.Round(resultats_efforts(1, 2, 5).ratio_soudure, 2)
        Next

        ' Blocks until the message is dismissed. qualification is cleared only after that.
        MsgBox("OK")
        qualification = False

    End Sub

    ''' <summary>
    ''' Runs one case: reads the file named by chemin_fichier, loads its tables through the data
    ''' form, checks them and solves. Results stay in the shared arrays for cas_test to read.
    ''' </summary>
    Private Sub lancement_qualif()

        ' Called before the form is shown, so the form's tables reflect the file just read.
        lecture_fichier()

        ' The form is shown as an MDI child of Accueil, because the récupération calls read its
        ' grids (Tableau_noeud, Tableau_barre, Tableau_charge, Tableau_combi).
        Données_définition.MdiParent = Accueil
        Données_définition.Anchor = AnchorStyles.Top Or AnchorStyles.Left
        Données_définition.Show()

        noeuds_récupération(Données_définition.Tableau_noeud)
        barres_récupération(Données_définition.Tableau_barre)
        charges_récupération(Données_définition.Tableau_charge)
        combis_récupération(Données_définition.Tableau_combi)
        ' Retrieval runs once before this reset and again after it. The second pass refills what
        ' the reset clears, so the order retrieve, reset, retrieve must be kept.
        Réinitialisation.remise_a_zero_variables()

        noeuds_récupération(Données_définition.Tableau_noeud)
        barres_récupération(Données_définition.Tableau_barre)
        charges_récupération(Données_définition.Tableau_charge)
        combis_récupération(Données_définition.Tableau_combi)

        controle_données(Données_définition.Tableau_noeud, Données_définition.Tableau_barre, Données_définition.Tableau_charge, Données_définition.Tableau_combi)

        ' resolution runs only when this flag is True after controle_données. cas_test does not
        ' test the flag, so it reads whatever the result arrays then hold.
        If indicatif_controle_données = True Then

            resolution()

        End If

        ' Closed after every case, so the next call shows it afresh for the next file.
        Données_définition.Close()
    End Sub

End Module
