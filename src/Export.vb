' Copies a results grid into a new, visible Excel workbook, using late-bound COM automation to
' build the header row, set column widths and number formats, and fill the data cells. The `type`
' string chooses the header layout, and the external `activation_code` value chooses which extra
' ratio columns get headings. Grid data is copied by position only, so each header block must
' match the column order of the grid it labels. For "efforts" with no code active, the sheet is
' filled first and the empty ratio columns are deleted afterwards.
Imports System.Data.OleDb 'pour acces database
Imports System.Windows.Forms
Imports System.Drawing
Imports Microsoft.DirectX
Imports Microsoft.DirectX.Direct3D
Imports System.Drawing.Color
Imports System.Drawing.Brush
Imports System.Drawing.Point
Imports System.Drawing.Font
Imports System.Drawing.FontFamily
Imports System.Drawing.Graphics
Imports System.Drawing.Pen
Imports System.Drawing.Image
Imports System.Drawing.ColorTranslator
Imports System.Math

Module Export
    Sub export_excel_resultats(ByVal tableau As DataGridView, ByVal precision As Integer, ByVal type As String)

        ' The format string is built from the precision. For example, precision 3 gives "0.000". A
        ' precision of 0 or less leaves "0".
        Dim precision_tableau As String = "0"
        Dim k As Integer
        Dim ligne, colonne As Integer

        'On calcule le format selon le nombre de chiffres apres la virgule
        If precision > 0 Then precision_tableau = "0."
        ' k starts at 0 by default, so the loop appends exactly `precision` zeros after the "0."
        ' set just above; a negative precision skips both steps.
        While k < precision
            k = k + 1
            precision_tableau = precision_tableau & "0"
        End While

        'Declaration des variables object
        Dim module_excel As Object

        'Creation de la communication entre Excel et Garsavik
        module_excel = CreateObject("Excel.Application") 'Creation de l'object Excel.
        ' Every member call on this Object is resolved at run time, so it needs late binding
        ' (Option Strict Off), and CreateObject raises an error if Excel is not installed. The new
        ' workbook's first sheet becomes the active sheet, which the later unqualified Cells and
        ' Columns calls write to.
        module_excel.Workbooks.Add()
        ' Excel is shown before it is filled, so the user watches the cells appear; the procedure
        ' never closes Excel and leaves the workbook open to the user.
        module_excel.Visible = True 'Pour afficher excel

        'Parametres du tableau
        module_excel.Cells.Font.Size = 8


        ' Type matching is exact and case-sensitive, accents included; an unmatched type gets no
        ' headers and no number formats, but its values are still copied below.
        If type = "contraintes" Then
            module_excel.Cells(1, 1).Value = "Barre"
            module_excel.Cells(1, 2).Value = "Noeud"
            module_excel.Cells(1, 3).Value = "Cas"
            module_excel.Cells(1, 4).Value = "Axial (MPa)"
            module_excel.Cells(1, 5).Value = "Flexion Y (MPa)"
            module_excel.Cells(1, 6).Value = "Flexion Z (MPa)"
            module_excel.Cells(1, 7).Value = "Cisaillement Y (MPa)"
            module_excel.Cells(1, 8).Value = "Cisaillement Z (MPa)"
            module_excel.Cells(1, 9).Value = "Torsion (MPa)"
            module_excel.Cells(1, 10).Value = "σ (MPa)"
            module_excel.Cells(1, 11).Value = "τ (MPa)"
            module_excel.Cells(1, 12).Value = "Von Mises (MPa)"

            module_excel.Columns("A:A").ColumnWidth = 4
            module_excel.Columns("B:B").ColumnWidth = 5
            module_excel.Columns("C:C").ColumnWidth = 4
            module_excel.Columns("D:D").ColumnWidth = 10
            module_excel.Columns("E:E").ColumnWidth = 12
            module_excel.Columns("F:F").ColumnWidth = 12
            module_excel.Columns("G:G").ColumnWidth = 14
            module_excel.Columns("H:H").ColumnWidth = 14
            module_excel.Columns("I:I").ColumnWidth = 10
            module_excel.Columns("J:J").ColumnWidth = 6
            module_excel.Columns("K:K").ColumnWidth = 6
            module_excel.Columns("L:L").ColumnWidth = 12

            'Ajout des ratio RCC-M ou CODETI si un code est active
            If activation_code <> "aucun" Then
                module_excel.Cells(1, 13).Value = "Ratio axial"
                module_excel.Cells(1, 14).Value = "Ratio flexion"
                module_excel.Cells(1, 15).Value = "Ratio cisaill."

                module_excel.Columns("M:M").ColumnWidth = 9
                module_excel.Columns("N:N").ColumnWidth = 8
                module_excel.Columns("O:O").ColumnWidth = 8


                If activation_code = "RCC-M" Then
                    module_excel.Cells(1, 16).Value = "Ratio eq(20)"
                    module_excel.Cells(1, 17).Value = "Ratio eq(21)"
                    module_excel.Cells(1, 18).Value = "Ratio eq(22)"
                    module_excel.Columns("P:P").ColumnWidth = 8
                    module_excel.Columns("Q:Q").ColumnWidth = 8
                    module_excel.Columns("R:R").ColumnWidth = 8

                End If

                If activation_code = "CODETI" Then
                    module_excel.Cells(1, 16).Value = "Ratio comb"
                    module_excel.Columns("P:P").ColumnWidth = 8
                End If
            End If

        End If

        ' Columns 1–10 are always labelled, and columns 11–25 (anchor plate and ELS/ELU ratios)
        ' only when a code is active, so the sheet then has 25 headed columns.
        If type = "réactions" Then
            module_excel.Cells(1, 1).Value = "Noeud"
            module_excel.Cells(1, 2).Value = "Cas"
            module_excel.Cells(1, 3).Value = "Fx (N)"
            module_excel.Cells(1, 4).Value = "Fy (N)"
            module_excel.Cells(1, 5).Value = "Fz (N)"
            module_excel.Cells(1, 6).Value = "Mx (N.m)"
            module_excel.Cells(1, 7).Value = "My (N.m)"
            module_excel.Cells(1, 8).Value = "Mz (N.m)"

            module_excel.Columns("A:A").ColumnWidth = 5
            module_excel.Columns("B:B").ColumnWidth = 4
            module_excel.Columns("C:C").ColumnWidth = 8
            module_excel.Columns("D:D").ColumnWidth = 8
            module_excel.Columns("E:E").ColumnWidth = 8
            module_excel.Columns("F:F").ColumnWidth = 8
            module_excel.Columns("G:G").ColumnWidth = 8
            module_excel.Columns("H:H").ColumnWidth = 8

            module_excel.Cells(1, 9).Value = "Traction max (N)"
            module_excel.Cells(1, 10).Value = "Cisaillement max (N)"
            module_excel.Columns("I:I").ColumnWidth = 12
            module_excel.Columns("J:J").ColumnWidth = 14

            'Ajout des ratios de l'ancrage si un code est active
            If activation_code <> "aucun" Then
                module_excel.Cells(1, 11).Value = "Bras levier (mm)"
                module_excel.Cells(1, 12).Value = "Longueur diffusion (mm)"
                module_excel.Cells(1, 13).Value = "σ platine max (MPa)"
                module_excel.Cells(1, 14).Value = "Ratio platine"

                module_excel.Cells(1, 15).Value = "Ratio T ELS"
                module_excel.Cells(1, 16).Value = "Ratio C ELS"
                module_excel.Cells(1, 17).Value = "Ratio total ELS"

                module_excel.Cells(1, 18).Value = "Ratio T acier ELU"
                module_excel.Cells(1, 19).Value = "Ratio T extraction ELU"
                module_excel.Cells(1, 20).Value = "Ratio T cone béton ELU"
                module_excel.Cells(1, 21).Value = "Ratio T fendage ELU"
                module_excel.Cells(1, 22).Value = "Ratio C acier ELU"
                module_excel.Cells(1, 23).Value = "Ratio C bord ELU"
                module_excel.Cells(1, 24).Value = "Ratio C levier ELU"
                module_excel.Cells(1, 25).Value = "Ratio total ELU"

                module_excel.Columns("K:K").ColumnWidth = 12
                module_excel.Columns("L:L").ColumnWidth = 17
                module_excel.Columns("M:M").ColumnWidth = 14
                module_excel.Columns("N:N").ColumnWidth = 8
                module_excel.Columns("O:O").ColumnWidth = 8
                module_excel.Columns("P:P").ColumnWidth = 8

                module_excel.Columns("Q:Q").ColumnWidth = 10
                module_excel.Columns("R:R").ColumnWidth = 12
                module_excel.Columns("S:S").ColumnWidth = 15
                module_excel.Columns("T:T").ColumnWidth = 17
                module_excel.Columns("U:U").ColumnWidth = 14
                module_excel.Columns("V:V").ColumnWidth = 12
                module_excel.Columns("W:W").ColumnWidth = 12
                module_excel.Columns("X:X").ColumnWidth = 12
                module_excel.Columns("Y:Y").ColumnWidth = 10

            End If

        End If

        ' The displacement layout is fixed at 8 columns and ignores activation_code.
        If type = "déplacements" Then
            module_excel.Cells(1, 1).Value = "Noeud"
            module_excel.Cells(1, 2).Value = "Cas"
            module_excel.Cells(1, 3).Value = "Dx (mm)"
            module_excel.Cells(1, 4).Value = "Dy (mm)"
            module_excel.Cells(1, 5).Value = "Dz (mm)"
            module_excel.Cells(1, 6).Value = "Rx (rad)"
            module_excel.Cells(1, 7).Value = "Ry (rad)"
            module_excel.Cells(1, 8).Value = "Rz (rad)"

            module_excel.Columns("A:A").ColumnWidth = 6
            module_excel.Columns("B:B").ColumnWidth = 6
            module_excel.Columns("C:C").ColumnWidth = 8
            module_excel.Columns("D:D").ColumnWidth = 8
            module_excel.Columns("E:E").ColumnWidth = 8
            module_excel.Columns("F:F").ColumnWidth = 8
            module_excel.Columns("G:G").ColumnWidth = 8
            module_excel.Columns("H:H").ColumnWidth = 8
        End If

        '-----------------------------------------------------------------------------------------
        If type = "efforts" Then
            ' Columns 17–19 and 22–24 get headings only when a code is active, while 20–21 stay at
            ' fixed positions either way. With no code this leaves two three-column gaps, which
            ' the deletions at the end close.
            module_excel.Cells(1, 1).Value = "Barre"
            module_excel.Cells(1, 2).Value = "Noeud"
            module_excel.Cells(1, 3).Value = "Cas"
            module_excel.Cells(1, 4).Value = "Fu (N)"
            module_excel.Cells(1, 5).Value = "Fv (N)"
            module_excel.Cells(1, 6).Value = "Fw (N)"
            module_excel.Cells(1, 7).Value = "Mu (N.m)"
            module_excel.Cells(1, 8).Value = "Mv (N.m)"
            module_excel.Cells(1, 9).Value = "Mw (N.m)"
            module_excel.Cells(1, 10).Value = "Type"
            module_excel.Cells(1, 11).Value = "Nombre"
            module_excel.Cells(1, 12).Value = "Apothème (mm)"
            module_excel.Cells(1, 13).Value = "σ perp (MPa)"
            module_excel.Cells(1, 14).Value = "τ perp (MPa)"
            module_excel.Cells(1, 15).Value = "τ para (MPa)"
            module_excel.Cells(1, 16).Value = "σ eq (MPa)"

            If activation_code <> "aucun" Then
                module_excel.Cells(1, 17).Value = "σ adm (MPa)"
                module_excel.Cells(1, 18).Value = "Ratio soudure"
                module_excel.Cells(1, 19).Value = "Diamètre"

            End If

            ' Traction and shear stay at columns 20–21 whatever the code, matching their grid
            ' position; their widths (T, U) are set unconditionally for the same reason.
            module_excel.Cells(1, 20).Value = "Traction (N)"
            module_excel.Cells(1, 21).Value = "Cisaillement (N)"


            'Ajout des ratios si un code est active
            If activation_code <> "aucun" Then
                module_excel.Cells(1, 22).Value = "Ratio T"
                module_excel.Cells(1, 23).Value = "Ratio C"
                module_excel.Cells(1, 24).Value = "Ratio combiné"
            End If

            module_excel.Columns("A:A").ColumnWidth = 5
            module_excel.Columns("B:B").ColumnWidth = 5
            module_excel.Columns("C:C").ColumnWidth = 5
            module_excel.Columns("D:D").ColumnWidth = 8
            module_excel.Columns("E:E").ColumnWidth = 8
            module_excel.Columns("F:F").ColumnWidth = 8
            module_excel.Columns("G:G").ColumnWidth = 8
            module_excel.Columns("H:H").ColumnWidth = 8
            module_excel.Columns("I:I").ColumnWidth = 8
            module_excel.Columns("J:J").ColumnWidth = 7
            module_excel.Columns("K:K").ColumnWidth = 6
            module_excel.Columns("L:L").ColumnWidth = 11
            module_excel.Columns("M:M").ColumnWidth = 9
            module_excel.Columns("N:N").ColumnWidth = 9
            module_excel.Columns("O:O").ColumnWidth = 9
            module_excel.Columns("P:P").ColumnWidth = 9

            If activation_code <> "aucun" Then
                module_excel.Columns("Q:Q").ColumnWidth = 9
                module_excel.Columns("R:R").ColumnWidth = 10
                module_excel.Columns("S:S").ColumnWidth = 7
            End If

            module_excel.Columns("T:T").ColumnWidth = 8
            module_excel.Columns("U:U").ColumnWidth = 11

            If activation_code <> "aucun" Then
                module_excel.Columns("V:V").ColumnWidth = 6
                module_excel.Columns("W:W").ColumnWidth = 6
                module_excel.Columns("X:X").ColumnWidth = 10
            End If

        End If

        'Parcours des lignes du tableau a exporter
        For ligne = 0 To tableau.RowCount
            'Parcours des colonnes du tableau a exporter
            For colonne = 1 To tableau.ColumnCount
                'Format du nombre selon le nombre de décimales voulues

                If type = "contraintes" Then
                    'Ajout du format decimal
                    If ligne >= 1 And colonne >= 4 Then
                        ' Only columns 4 and up (stress values) get the decimal format; bar, node
                        ' and case keep Excel's default format. The format changes only how Excel
                        ' displays a number, not the stored value.
                        module_excel.Cells(ligne + 1, colonne).NumberFormat = precision_tableau
                    End If
                End If


                If type = "efforts" Then
                    ' The excluded columns are bar, node, case (1–3), type (10), count (11) and
                    ' diameter (19), which are not shown with the chosen decimals.
                    If ligne >= 1 And colonne <> 1 And colonne <> 2 And colonne <> 3 And colonne <> 10 And colonne <> 11 And colonne <> 19 Then
                        module_excel.Cells(ligne + 1, colonne).NumberFormat = precision_tableau
                    End If
                End If

                If type = "réactions" Or type = "déplacements" Then
                    ' Columns 1–2 (node and case) are left unformatted for both reaction and
                    ' displacement exports.
                    If ligne >= 1 And colonne >= 3 Then
                        module_excel.Cells(ligne + 1, colonne).NumberFormat = precision_tableau
                    End If
                End If


                ' The loop starts at 0, so the first pass writes nothing, and row 1 keeps its
                ' headers. Grid cell (column c-1, row r-1) goes to sheet cell (r+1, c). For
                ' example, grid row 0, column 0 lands in sheet row 2, column 1, and the last pass,
                ' ligne = RowCount, reads grid row RowCount-1.
                If ligne >= 1 Then
                    module_excel.Cells(ligne + 1, colonne).Value = tableau.Item(colonne - 1, ligne - 1).Value
                End If


            Next
        Next

        ' Deletion shifts later columns left, so each call removes the next original column. The
        ' three Q deletions remove original Q, R, S (σ adm, ratio soudure, diamètre), which moves
        ' original T–X to Q–U. The three S deletions then remove original V, W, X (the T, C and
        ' combined ratios), so traction and shear end up in Q and R. Any values copied into the
        ' removed columns are lost with them.
        If type = "efforts" And activation_code = "aucun" Then
            module_excel.Columns("Q:Q").Delete()
            module_excel.Columns("Q:Q").Delete()
            module_excel.Columns("Q:Q").Delete()
            module_excel.Columns("S:S").Delete()
            module_excel.Columns("S:S").Delete()
            module_excel.Columns("S:S").Delete()
        End If


    End Sub


End Module
