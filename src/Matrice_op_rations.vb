''' <summary>
''' Dense matrix routines on arrays indexed from 1, with row and column 0 left unused; results are
''' written to shared arrays rather than returned: matrice_inversee with the flag inversion_reussie,
''' matrice_multipliee, matrice_transposee, matrice_changee_repere and matrice_diagonalisee.
''' changement_repere chains the transposition and two multiplications, so it overwrites their
''' results. Diagonalisation first removes eigenvalues it can read directly, then finds the others
''' one by one by power iteration with deflation, through helpers sharing the private arrays D, VP
''' and itération.
''' </summary>
Module Matrice_opérations
    Dim D(,) As Double
    Dim VP(,) As Double
    Dim itération() As Integer
    Sub inversion_matrice(ByVal Matrice(,) As Double)
        Dim dimension As Integer
        Dim i As Integer
        Dim a As Integer
        Dim j As Integer
        Dim Matrice_double(dimension, dimension) As Double
        Dim x As Double
        dimension = UBound(Matrice)
        ' The flag is reset first, so a non-square or singular input leaves it at 0 and leaves
        ' matrice_inversee untouched.
        inversion_reussie = 0
        If UBound(Matrice, 2) = dimension Then
            ReDim Matrice_double(dimension, 2 * dimension)
            For i = 1 To dimension  ' On construit la matrice augmentée  [A|I]
                For a = 1 To dimension
                    Matrice_double(i, a) = Matrice(i, a)
                    ' This fills the identity half: 1 - Sign(|i - a|) is 1 when i = a and 0
                    ' otherwise, e.g. i = 1, a = 3 gives 1 - 1 = 0.
                    Matrice_double(i, a + dimension) = 1 - Math.Sign(Math.Abs(i - a))
                Next
            Next
            Dim k As Integer
            For i = 1 To dimension ' boucle du pivot
                j = i
                ' The pivot is the first exactly nonzero entry at or below the diagonal; if the
                ' rest of the column is all zero, the routine leaves with the flag still 0.
                Do While Matrice_double(j, i) = 0 ' recherche d'1 coef non nul
                    j = j + 1
                    If j > dimension Then
                        Exit Sub
                    End If
                Loop

                If i <> j Then ' on permute les lignes i et j
                    For k = i To 2 * dimension
                        x = Matrice_double(i, k)
                        Matrice_double(i, k) = Matrice_double(j, k)
                        Matrice_double(j, k) = x
                    Next
                End If

                If Matrice_double(i, i) <> 1 Then ' on divise la ligne i par le pivot 
                    x = Matrice_double(i, i)
                    ' Columns left of the pivot are already zero, so the loop starts at i;
                    ' afterwards the pivot is 1, which both elimination passes rely on.
                    For j = i To 2 * dimension
                        Matrice_double(i, j) = Matrice_double(i, j) / x
                    Next
                End If

                For j = i + 1 To dimension ' on ajoute à chaque ligne un multiple de la ligne i
                    If Matrice_double(j, i) <> 0 Then
                        x = Matrice_double(j, i)
                        For k = i To 2 * dimension
                            Matrice_double(j, k) = Matrice_double(j, k) - Matrice_double(i, k) * x
                        Next k
                    End If
                Next j
            Next i

            ' In the back pass, unit pivots and zeros below the diagonal mean that subtracting x
            ' times row i clears column i in every row above. For A = diag(2, 4) the right half
            ' ends as diag(0.5, 0.25).
            For i = dimension To 2 Step -1
                For j = 1 To i - 1
                    If Matrice_double(j, i) <> 0 Then
                        x = Matrice_double(j, i)
                        For k = i To 2 * dimension
                            Matrice_double(j, k) = Matrice_double(j, k) - Matrice_double(i, k) * x
                        Next
                    End If
                Next
            Next

            ReDim matrice_inversee(dimension, dimension)
            For i = 1 To dimension
                For j = 1 To dimension
                    matrice_inversee(i, j) = Matrice_double(i, j + dimension)
                Next
            Next
            inversion_reussie = 1
        End If
    End Sub
    Sub multiplication_matrice(ByVal matrice1(,) As Double, ByVal matrice2(,) As Double)
        Dim longueur1 As Integer, largeur1 As Integer, longueur2 As Integer, largeur2 As Integer
        Dim i As Integer, j As Integer, k As Integer, X As Double
        longueur1 = UBound(matrice1)
        largeur1 = UBound(matrice1, 2)
        longueur2 = UBound(matrice2)
        largeur2 = UBound(matrice2, 2)
        ' The result is sized before the check, so on a size mismatch it stays a zero matrix. A
        ' 2×3 times 3×4 product gives 2×4.
        ReDim matrice_multipliee(longueur1, largeur2)
        If largeur1 <> longueur2 Then MsgBox("La multiplication n'est pas possible. Les dimensions sont incompatibles.") : Exit Sub
        For i = 1 To longueur1  ' Décompte du nombre de lignes de la matrice1
            For j = 1 To largeur2  'DAns les colonnes de la matrice2
                X = 0
                For k = 1 To largeur1 ' Décompte du nombre de colonnes de la matrice1
                    X = X + matrice1(i, k) * matrice2(k, j)
                Next
                matrice_multipliee(i, j) = X
            Next
        Next
    End Sub
    Sub transposition_matrice(ByVal matrice(,) As Double)
        Dim longueur As Integer, largeur As Integer
        Dim i As Integer, j As Integer
        longueur = UBound(matrice)
        largeur = UBound(matrice, 2)
        ReDim matrice_transposee(largeur, longueur)
        For j = 1 To largeur
            For i = 1 To longueur
                matrice_transposee(j, i) = matrice(i, j)
            Next
        Next
    End Sub
    Sub changement_repere(ByVal matrice1(,) As Double, ByVal matrice2(,) As Double)
        Dim longueur1 As Integer, largeur1 As Integer, longueur2 As Integer, largeur2 As Integer
        Dim i As Integer, j As Integer, k As Integer, l As Integer
        longueur1 = UBound(matrice1)
        largeur1 = UBound(matrice1, 2)
        longueur2 = UBound(matrice2)
        largeur2 = UBound(matrice2, 2)
        ' matrice1 (P, n×m) needs as many rows as matrice2 (M) has rows and columns; the result is
        ' Pᵀ·M·P, of size m×m.
        If longueur1 <> longueur2 Or longueur1 <> largeur2 Then MsgBox("Le changement de repère n'est pas possible. Les dimensions sont incompatibles.") : Exit Sub
        Call transposition_matrice(matrice1)
        Call multiplication_matrice(matrice_transposee, matrice2)
        Dim temp(largeur1, largeur2) As Double
        For i = 1 To largeur1
            For j = 1 To largeur2
                temp(i, j) = matrice_multipliee(i, j)
            Next
        Next
        Call multiplication_matrice(temp, matrice1)
        ReDim matrice_changee_repere(largeur1, largeur1)
        For i = 1 To largeur1
            For j = 1 To largeur1
                matrice_changee_repere(i, j) = matrice_multipliee(i, j)
            Next
        Next
    End Sub
    ''' <summary>
    ''' eps and itmax bound each power iteration, and the count of solutions comes from
    ''' modale_nombre, capped at the reduced size. A is changed in place, because a ByVal array
    ''' still refers to the caller's elements.
    ''' </summary>
    Sub diagonalisation_matrice(ByVal A(,) As Double, ByVal V0() As Double, ByVal eps As Double, ByVal itmax As Integer, ByVal nombre As Integer)
        Dim i As Integer, j As Integer, k As Integer, iqq As Integer, isol As Integer, l As Integer
        Dim ndiag As Integer = UBound(A)
        ReDim D(ndiag, ndiag), VP(ndiag, ndiag), itération(ndiag)
        Dim AT(,) As Double, proval As Double, VP0() As Double, C(,) As Double
        ReDim AT(ndiag, ndiag), VP0(ndiag), C(ndiag, ndiag)
        ' démarrage avec un sous-espace atteignable à la 1ère itération
        Call valeurproprevisible(A, ndiag, iqq)
        ' calcul de la 1ère solution sans déflation
        isol = 1
        Call puisiter(A, V0, ndiag, eps, itmax, isol, iqq)
        ' boucle sur les solutions suivantes
        Call Transpose(A, AT, ndiag)
        For isol = 2 To System.Math.Min(modale_nombre, ndiag)
            ' recherche d'un vecteur initial
            For i = 1 To ndiag
                VP0(i) = VP(i + iqq, isol + iqq - 1)
            Next
            ' déflation de la matrice
            proval = D(isol + iqq - 1, isol + iqq - 1)
            ' recherche de la solution suivante
            Call puisiter(AT, V0, ndiag, eps, itmax, isol, iqq)
            ' protens must run before prosca: it reads VP0 as a vector, and prosca then overwrites
            ' VP0(1) with the scalar product of VP0 and the vector just found from the transpose.
            Call protens(C, VP0, isol, ndiag, iqq)
            Call prosca(VP, VP0, ndiag, isol, iqq)
            ' C becomes A minus proval/(wᵀv) times v·wᵀ, where v is the last eigenvector and w is
            ' the one found from the transpose; this removes that eigenvalue, so the next power
            ' iteration converges to another one.
            Call sommat(C, A, proval, VP0, ndiag)
            Call puisiter(C, V0, ndiag, eps, itmax, isol, iqq)
            For i = 1 To ndiag
                For j = 1 To ndiag
                    A(i, j) = C(i, j)
                Next j
            Next i
            Call Transpose(C, AT, ndiag)
        Next isol
        ' deconditionnement
        ndiag = ndiag + iqq
        matrice_diagonalisee = D
    End Sub
    Private Sub valeurproprevisible(ByVal M(,) As Double, ByRef ndiag As Integer, ByRef iq As Integer)

        Dim i As Integer, j As Integer, k As Integer, l As Integer
        Dim s As Double, X As Double, Z As Integer
        Dim A(,) As Double
        ReDim A(ndiag, ndiag)

        ' Detection runs on this copy, so i keeps the original indices while M is compacted.
        For i = 1 To ndiag
            For j = 1 To ndiag
                A(i, j) = M(i, j)
            Next j
        Next i
        iq = 0
        For i = 1 To ndiag
            s = 0
            X = 0
            For j = 1 To ndiag
                s = s + A(i, j) + A(j, i)
                If A(i, j) > X Then X = A(i, j)
            Next j
            ' For example, if row i and column i are zero except a positive diagonal value, s =
            ' 2X: with A(2,2) = 5 alone in row and column 2, s = 10 and X = 5, so 5 is stored
            ' directly with a unit vector.
            If s = 2 * X Then
                iq = iq + 1
                D(iq, iq) = X
                VP(iq, iq) = 1
                Z = 0
                For j = 1 To ndiag - 1
                    ' After earlier removals, original row i sits at i - iq + 1 (iq already
                    ' incremented); Z and k skip that row and column while shifting the rest up
                    ' and left.
                    If j = (i - iq + 1) Then Z = 1
                    k = 0
                    For l = 1 To ndiag - 1
                        If l = (i - iq + 1) Then k = 1
                        M(j, l) = M(j + Z, l + k)
                    Next l
                Next j
                itération(iq) = 1
            End If
        Next i
        ' The caller's ndiag shrinks, and later steps use only the top-left block of M.
        ndiag = ndiag - iq
    End Sub
    Private Sub puisiter(ByVal M(,) As Double, ByVal V0() As Double, ByVal ndiag As Integer, ByVal eps As Double, ByVal itmax As Integer, ByVal ip As Integer, ByVal iq As Integer)
        ' puissance itérée
        Dim i As Integer, j As Integer, k As Integer, s As Double
        Dim q() As Double, proval As Double, proval0 As Double
        ReDim q(ndiag)
        proval0 = 0
        ' vecteur initial pour les systèmes reconditionnés
        For k = 1 To ndiag
            VP(k + iq, ip + iq) = V0(k)
        Next k
        For i = 1 To itmax
            proval = 0
            For j = 1 To ndiag
                s = 0
                For k = 1 To ndiag
                    s = s + M(j, k) * VP(k + iq, ip + iq)
                Next k
                q(j) = s
                ' proval is the component of M·v with the largest magnitude, with its sign kept.
                If System.Math.Abs(s) > System.Math.Abs(proval) Then proval = q(j)
            Next j
            For j = 1 To ndiag
                ' Dividing by proval makes that component 1, so proval converges to the dominant
                ' eigenvalue. For M = diag(2, 1) and v = (1, 1): q = (2, 1), v = (1, 0.5); next q
                ' = (2, 0.5), proval is unchanged, and the loop stops at i = 2, storing 1
                ' iteration.
                q(j) = q(j) / proval
                VP(j + iq, ip + iq) = q(j)
            Next j
            If System.Math.Abs(proval - proval0) < eps Then Exit For
            proval0 = proval
        Next i
        D(ip + iq, ip + iq) = proval
        ' If itmax is reached without convergence, i is itmax + 1, so itmax is stored.
        itération(ip + iq) = i - 1
    End Sub
    Private Sub Transpose(ByVal M(,) As Double, ByVal MT(,) As Double, ByVal ndiag As Integer)
        Dim i As Integer, j As Integer

        For i = 1 To ndiag
            For j = 1 To ndiag
                MT(i, j) = M(j, i)
            Next j
        Next i
    End Sub
    Private Sub protens(ByVal C(,) As Double, ByVal W() As Double, ByVal ip As Integer, ByVal ndiag As Integer, ByVal iq As Integer)
        Dim i As Integer, j As Integer
        For i = 1 To ndiag
            For j = 1 To ndiag
                C(i, j) = W(i) * VP(j + iq, ip + iq)
            Next j
        Next i
    End Sub
    Private Sub prosca(ByVal VP(,) As Double, ByVal W() As Double, ByVal ndiag As Integer, ByVal ip As Integer, ByVal iq As Integer)
        Dim i As Integer, proval As Double = 0
        For i = 1 To ndiag
            proval = proval + VP(i + iq, ip + iq) * W(i)
        Next i
        ' The product is returned in W(1), overwriting the first component, and sommat reads it
        ' from there as the divisor.
        W(1) = proval
    End Sub
    Private Sub sommat(ByVal C(,) As Double, ByVal A(,) As Double, ByVal proval As Double, ByVal W() As Double, ByVal ndiag As Integer)
        Dim i As Integer, j As Integer
        For i = 1 To ndiag
            For j = 1 To ndiag
                ' On entry C holds the outer product from protens, and each entry is overwritten
                ' in place.
                C(i, j) = A(i, j) - proval / W(1) * C(i, j)
            Next j
        Next i
    End Sub
End Module
