''' <summary>
''' Checks anchor bolts at supported nodes against each load case and stores action-over-resistance
''' ratios in resultats_reactions. calcul_chevilles walks the nodes and reads each anchored node's
''' properties from the CHEVILLES table through the shared Mycommand. It then calls
''' calcul_chevilles2 for every load index. calcul_chevilles2 chooses an ELS or an ELU check from
''' niveau_code and the ELS_RCCM/ELS_CODETI switches. The ELU check combines tension checks (nrks,
''' nrkp, concrete cone, splitting) and shear checks (steel, edge, lever), using the eccentricity
''' and influence-area helpers. Those helpers hand results back through resultats_reactions fields
''' and two module fields, so each helper must run before the ratio that reads its output.
''' </summary>
Module Calcul_Cheville
    ''' <summary>
    ''' Set by calcul_excentricite_fendage and calcul_excentricite_bord_dalle, and read by
    ''' calcul_chevilles2 right after those calls. They are never reset between nodes or load cases,
    ''' so when no orientation branch in the setter matches, the value from the previous call is
    ''' used.
    ''' </summary>
    Dim traction_fendage, cisaillement_bord As Double
    ''' <summary>
    ''' For each node whose Appui is Encastrement or Rotule, fills the node's anchor properties from
    ''' the database, then runs calcul_chevilles2 for every load index. Nodes with any other Appui
    ''' are not checked but can still advance the support counter.
    ''' </summary>
    Public Sub calcul_chevilles()
        ' Running count of restrained nodes, passed on as the support row of resultats_reactions.
        ' Example: if nodes 1 and 3 are restrained and node 2 is free, node 3 uses row 2.
        Dim traction As Integer = 0
        Dim noeud, charge As Integer
        For noeud = 1 To nombre_noeuds
            ' A node counts as restrained if any of its six blocage flags is set or any of its six
            ' raideur values is nonzero. The count is taken before the Appui test, so the current
            ' node's own increment is included when it is processed.
            If données_noeuds(noeud).BlocageDX = True Or données_noeuds(noeud).BlocageDY = True Or données_noeuds(noeud).BlocageDZ = True Or données_noeuds(noeud).BlocageRX = True Or données_noeuds(noeud).BlocageRY = True Or données_noeuds(noeud).BlocageRZ = True Or données_noeuds(noeud).RaideurDX <> 0 Or données_noeuds(noeud).RaideurDY <> 0 Or données_noeuds(noeud).RaideurDZ <> 0 Or données_noeuds(noeud).RaideurRX <> 0 Or données_noeuds(noeud).RaideurRY <> 0 Or données_noeuds(noeud).RaideurRZ <> 0 Then
                traction = traction + 1
            End If
            ' Only these two exact Appui strings trigger the database read and the checks.
            If données_noeuds(noeud).Appui = "Encastrement" Or données_noeuds(noeud).Appui = "Rotule" Then

                Dim MyDataReader As System.Data.OleDb.OleDbDataReader
                ' OleDb binds parameters by position to the ? marker, so the @NOM name given below
                ' serves only as a label.
                Mycommand.CommandText = "SELECT * FROM CHEVILLES WHERE NOM = ?"
                Mycommand.Parameters.Clear()
                ' If() turns a Nothing anchor type into an empty string, so AddWithValue always
                ' receives a string.
                Mycommand.Parameters.AddWithValue("@NOM", If(données_noeuds(noeud).type_chevilles, ""))
                ' Mycommand is module-level shared state; its parameter list is cleared after use
                ' so later queries on it start empty.
                MyDataReader = Mycommand.ExecuteReader
                Try
                    ' Every row read overwrites the same node fields, so with several matching
                    ' rows the last one wins. With no matching row, the node keeps whatever values
                    ' it already held.
                    While MyDataReader.Read
                        ' Columns are read by ordinal from index 2 upward, so the CHEVILLES column
                        ' order must match this mapping. CDbl throws on a DBNull or non-numeric
                        ' cell; the Finally still closes the reader.
                        données_noeuds(noeud).nrks = CDbl(MyDataReader.GetValue(2))
                        données_noeuds(noeud).gamma_ms_t = CDbl(MyDataReader.GetValue(3))
                        données_noeuds(noeud).nrkp = CDbl(MyDataReader.GetValue(4))
                        données_noeuds(noeud).psic = CDbl(MyDataReader.GetValue(5))
                        données_noeuds(noeud).gamma_mp_t = CDbl(MyDataReader.GetValue(6))
                        données_noeuds(noeud).hef = CDbl(MyDataReader.GetValue(7))
                        données_noeuds(noeud).scrn = CDbl(MyDataReader.GetValue(8))
                        données_noeuds(noeud).ccrn = CDbl(MyDataReader.GetValue(9))
                        données_noeuds(noeud).scrsp = CDbl(MyDataReader.GetValue(10))
                        données_noeuds(noeud).ccrsp = CDbl(MyDataReader.GetValue(11))
                        données_noeuds(noeud).gamma_msp_t = CDbl(MyDataReader.GetValue(12))
                        données_noeuds(noeud).tels = CDbl(MyDataReader.GetValue(13))
                        données_noeuds(noeud).vrks = CDbl(MyDataReader.GetValue(14))
                        données_noeuds(noeud).gamma_ms_c = CDbl(MyDataReader.GetValue(15))
                        données_noeuds(noeud).k = CDbl(MyDataReader.GetValue(16))
                        données_noeuds(noeud).gamma_mcp_c = CDbl(MyDataReader.GetValue(17))
                        données_noeuds(noeud).lf = CDbl(MyDataReader.GetValue(18))
                        données_noeuds(noeud).dnom = CDbl(MyDataReader.GetValue(19))
                        données_noeuds(noeud).gamma_mc_c = CDbl(MyDataReader.GetValue(20))
                        données_noeuds(noeud).cels = CDbl(MyDataReader.GetValue(21))
                    End While
                Finally
                    ' The reader must be closed, even after an error, before the next ExecuteReader
                    ' on the shared command.
                    MyDataReader.Close()
                End Try
                ' Cleared again so the next user of the shared command does not inherit the @NOM
                ' parameter.
                Mycommand.Parameters.Clear()
                ' Load indices run from 1 to nombre_charges + nombre_combis, so single loads and
                ' combinations form one sequence. The same index selects niveau_code and the
                ' second index of resultats_reactions.
                For charge = 1 To nombre_charges + nombre_combis
                    ' traction is passed as the appui argument, meaning the support row, not a
                    ' force.
                    calcul_chevilles2(noeud, traction, charge)
                Next
            End If
        Next
    End Sub
    ''' <summary>
    ''' Fills the ratio fields of resultats_reactions(appui, charge) for one node and load index.
    ''' Each ratio is action divided by resistance, so a value above 1 means the action exceeds the
    ''' reduced resistance. Every resistance is divided by rales.
    ''' </summary>
    Private Sub calcul_chevilles2(ByVal noeud As Integer, ByVal appui As Integer, ByVal charge As Integer)
        Dim s0, s1, s2, s3, s4, s5, fctk, acn, scrn, ccrn, scrsp, avplcn, avplsp, psiaecn, psib, VRRCD, AV0c, psirc, psiaec, psipiec, yj, AVc, rales As Double
        ' Short aliases: i selects the node, j the support row and c the load index. All
        ' resultats_reactions accesses in this method use (j, c).
        Dim i As Integer = noeud
        Dim j As Integer = appui
        Dim c As Integer = charge
        ' With pp set, every resistance is divided by 1.5, which raises each ratio by half: a
        ' ratio of 0.6 becomes 0.9.
        If données_noeuds(i).pp = True Then
            rales = 1.5
        End If
        If données_noeuds(i).pp = False Then
            rales = 1.0
        End If
        ' And binds tighter than Or, so this reads (0AB and ELS_RCCM = ELS) or (normal and
        ' ELS_CODETI = ELS). Only the ELS fields are written on this path.
        If niveau_code(charge) = "0AB" And ELS_RCCM = "ELS" Or niveau_code(charge) = "normal" And ELS_CODETI = "ELS" Then
            ' A negative traction_max is clamped to 0, so a compressed support gives a tension
            ' ratio of 0. Example: traction_max 4, tels 10, pp set gives 4 / (10 / 1.5) = 0.6.
            resultats_reactions(j, c).rtels = Math.Max(resultats_reactions(j, c).traction_max, 0) / (données_noeuds(i).tels / rales)
            ' cisaillement_max is used as stored, with no sign clamp.
            resultats_reactions(j, c).rcels = (resultats_reactions(j, c).cisaillement_max) / (données_noeuds(i).cels / rales)
            ' The ELS interaction is the plain sum of the two ratios: 0.6 + 0.3 gives 0.9.
            resultats_reactions(j, c).rels = resultats_reactions(j, c).rtels + resultats_reactions(j, c).rcels

        End If
        ' Same precedence: levels C, D and exceptionnel always take this path, while normal and
        ' 0AB take it only when their switch is ELU. A level that matches neither this test nor
        ' the ELS one gets no ratio written for that load.
        If niveau_code(charge) = "C" Or niveau_code(charge) = "D" Or niveau_code(charge) = "exceptionnel" Or niveau_code(charge) = "normal" And ELS_CODETI = "ELU" Or niveau_code(charge) = "0AB" And ELS_RCCM = "ELU" Then
            'Calcul des efforts à reprendre par la cheville
            If données_noeuds(i).beton_durete = "25 MPa" Then
                ' fctk takes the numeric grade from beton_durete and enters the cone and edge
                ' resistances through its square root. psic is overwritten on the node for 25 MPa
                ' and for 40 to 60 MPa, and that overwrite persists for later load cases. For 30
                ' and 35 MPa the database value is kept. Any other string leaves fctk at 0.
                fctk = 25.0
                données_noeuds(i).psic = 1.0
            End If
            If données_noeuds(i).beton_durete = "30 MPa" Then
                fctk = 30.0
            End If
            If données_noeuds(i).beton_durete = "35 MPa" Then
                fctk = 35.0
            End If
            If données_noeuds(i).beton_durete = "40 MPa" Then
                fctk = 40.0
                données_noeuds(i).psic = 1.41
            End If
            If données_noeuds(i).beton_durete = "45 MPa" Then
                fctk = 45.0
                données_noeuds(i).psic = 1.41
            End If
            If données_noeuds(i).beton_durete = "50 MPa" Then
                fctk = 50.0
                données_noeuds(i).psic = 1.41
            End If
            If données_noeuds(i).beton_durete = "55 MPa" Then
                fctk = 55.0
                données_noeuds(i).psic = 1.55
            End If
            If données_noeuds(i).beton_durete = "60 MPa" Then
                fctk = 60.0
                données_noeuds(i).psic = 1.55
            End If
            ' Tension ratio against nrks / gamma_ms_t. Example: traction_max 12, nrks 30,
            ' gamma_ms_t 1.5, rales 1 gives 12 / 20 = 0.6.
            resultats_reactions(j, c).rt1elu = Math.Max(resultats_reactions(j, c).traction_max, 0.0) / (données_noeuds(i).nrks / données_noeuds(i).gamma_ms_t / rales)
            ' Same tension against nrkp scaled by the psic set above. Example: nrkp 16, psic 1.41,
            ' gamma_mp_t 1.5 gives a resistance of 15.04, so a tension of 12 gives about 0.80.
            resultats_reactions(j, c).rt2elu = Math.Max(resultats_reactions(j, c).traction_max, 0.0) / (données_noeuds(i).nrkp * données_noeuds(i).psic / données_noeuds(i).gamma_mp_t / rales)
            'calcul_resistance_cône_béton
            'calcul de k1
            acn = CDbl(IIf(Left(données_noeuds(i).type_chevilles, 3) = "HDA", 8.3, 7.2)) * Math.Sqrt(fctk) * Math.Pow(données_noeuds(i).hef, 1.5) ' k1 = 8.3 for HDA anchor(2) et k1 = 7.2 for HST
            'calcul de Avo
            scrn = Math.Pow(données_noeuds(i).scrn, 2.0) 's0cr = 1.5*hef
            ' acn (computed just above) is k1·√fctk·hef^1.5, with k1 = 8.3 for types starting with
            ' HDA and 7.2 otherwise. Example: HDA, 25 MPa, hef 100 gives 8.3·5·1000 = 41500. The
            ' local scrn now holds the squared spacing as the reference area, and resultats.acn
            ' holds the actual area; their ratio scales acn below.
            resultats_reactions(j, c).acn = surface_influence_cone_béton(données_noeuds(i).scrn, noeud, charge, appui)
            'calcul de Psir
            s1 = données_noeuds(i).distance_bord_libre
            ' Edge factor capped at 1. Example: distance_bord_libre 75 and ccrn 150 give 0.7 +
            ' 0.3·0.5 = 0.85; any s1 ≥ ccrn gives 1. The value is reused by the lever check.
            avplcn = IIf((0.7 + 0.3 * s1 / données_noeuds(i).ccrn) <= 1, 0.7 + 0.3 * s1 / données_noeuds(i).ccrn, 1)
            'calcul de psin
            s2 = données_noeuds(i).hef
            ' Depth factor 0.5 + hef/200, capped at 1: hef 80 gives 0.9, and hef 100 or more gives
            ' 1. It is reused by the splitting and lever checks.
            psiaecn = IIf((0.5 + s2 / 200) <= 1, 0.5 + s2 / 200, 1)
            'Calcul des excentricité
            calcul_excentricite_cone_béton(noeud, charge, appui)
            'calcul de psie1
            s4 = IIf(1 / (1 + 2 * Math.Abs(resultats_reactions(j, c).eny) / (données_noeuds(i).scrn)) <= 1, 1 / (1 + 2 * Math.Abs(resultats_reactions(j, c).eny) / (données_noeuds(i).scrn)), 1)
            'calcul de psie 2
            s3 = IIf(1 / (1 + 2 * Math.Abs(resultats_reactions(j, c).enz) / (données_noeuds(i).scrn)) <= 1, 1 / (1 + 2 * Math.Abs(resultats_reactions(j, c).enz) / (données_noeuds(i).scrn)), 1)
            'calcul de psic
            If données_noeuds(i).beton_fissure = "Fissuré" Then
                ' s4 and s3 above read the eny and enz written by calcul_excentricite_cone_béton,
                ' so that call must stay before them. Each factor is 1/(1 + 2|e|/scrn) using the
                ' node's unsquared scrn; e = 50 with scrn 300 gives 0.75. psib is 1.0 for Fissuré
                ' and 1.4 for Non fissuré; any other string leaves it 0.
                psib = 1.0
            End If
            If données_noeuds(i).beton_fissure = "Non fissuré" Then
                psib = 1.4
            End If
            ' Cone resistance is the base value times the area ratio times the factors. Example:
            ' acn 41500, area 75000 over 90000, avplcn 0.85, with psiaecn, both eccentricity
            ' factors and psib all 1, gives about 29400.
            s0 = acn * resultats_reactions(j, c).acn / scrn * avplcn * psiaecn * s4 * s3 * psib
            'Calcul de la résistance de calcul du cône béton
            If s0 <> 0.0 Then
                ' The action is the sum of the positive anchor tensions (conv zeroes the
                ' negatives), not traction_max. Example: tensions 5, 8, -2 and 0 give 13.
                resultats_reactions(j, c).rt3elu = ((conv(resultats_reactions(j, c).traction1) + conv(resultats_reactions(j, c).traction2) + conv(resultats_reactions(j, c).traction3) + conv(resultats_reactions(j, c).traction4)) / (s0 / données_noeuds(i).gamma_msp_t / rales))
            End If
            ' s0 is 0 when no anchor is in tension (zero area) or psib is 0; the ratio is then set
            ' to 0 instead of dividing by zero.
            If s0 = 0.0 Then
                resultats_reactions(j, c).rt3elu = 0.0
            End If
            'calcul résistance fendage
            If données_noeuds(i).axe_bord = "Aucun" Or s1 >= 1.5 * données_noeuds(i).ccrsp Then
                resultats_reactions(j, c).rt4elu = 0.0
            Else
                'Calcul de k1sp
                scrsp = Math.Pow(données_noeuds(i).scrsp, 2.0)
                ' Area and reference area use scrsp instead of scrn; the local scrsp holds its
                ' square.
                resultats_reactions(j, c).acn2 = surface_influence_fendage(données_noeuds(i).scrsp, noeud)
                ' Same edge factor as for the cone, but with ccrsp.
                avplsp = IIf((0.7 + 0.3 * s1 / données_noeuds(i).ccrsp) <= 1, 0.7 + 0.3 * s1 / données_noeuds(i).ccrsp, 1)
                'Calcul des excentricité
                calcul_excentricite_fendage(noeud, charge, appui)
                'calcul de psie1
                s4 = IIf(1 / (1 + 2 * Math.Abs(resultats_reactions(j, c).eny2) / (données_noeuds(i).scrsp)) <= 1, 1 / (1 + 2 * Math.Abs(resultats_reactions(j, c).eny2) / (données_noeuds(i).scrsp)), 1)
                'calcul de psie 2
                s3 = IIf(1 / (1 + 2 * Math.Abs(resultats_reactions(j, c).enz2) / (données_noeuds(i).scrsp)) <= 1, 1 / (1 + 2 * Math.Abs(resultats_reactions(j, c).enz2) / (données_noeuds(i).scrsp)), 1)
                'calcul de psih
                s5 = IIf(Math.Pow(données_noeuds(i).beton_profondeur / 2 / données_noeuds(i).hef, 2 / 3) <= 1.5, Math.Pow(données_noeuds(i).beton_profondeur / 2 / données_noeuds(i).hef, 2 / 3), 1.5)
                ' calcul_excentricite_fendage above sets eny2, enz2 and traction_fendage, and
                ' clamps the four stored tensions to non-negative, so it must run before s4, s3
                ' and the ratio. s5 is (beton_profondeur / 2 / hef)^(2/3) capped at 1.5. VB's /
                ' keeps 2/3 fractional, so depth 300 and hef 100 give 1.5^0.667 ≈ 1.31. acn and
                ' psiaecn are reused from the cone check.
                s2 = acn * resultats_reactions(j, c).acn2 / scrsp * avplsp * psiaecn * s4 * s3 * psib * s5
                'Calcul de la résistance de calcul au fendage
                resultats_reactions(j, c).rt4elu = traction_fendage / (s2 / données_noeuds(i).gamma_msp_t / rales)
            End If

            ' The governing tension ratio is the largest of the four, and skipped checks
            ' contribute 0. Just below, rc1elu is the steel shear ratio against vrks / gamma_ms_c.
            resultats_reactions(j, c).rtelu = Math.Max(Math.Max(resultats_reactions(j, c).rt1elu, resultats_reactions(j, c).rt2elu), Math.Max(resultats_reactions(j, c).rt3elu, resultats_reactions(j, c).rt4elu))

            'Calcul résistance cisaillement acier
            resultats_reactions(j, c).rc1elu = (resultats_reactions(j, c).cisaillement_max) / (données_noeuds(i).vrks / données_noeuds(i).gamma_ms_c / rales)
            ' Edge shear is skipped when there is no edge or s1 is at least 10·hef, for example
            ' 1000 for hef 100.
            If données_noeuds(i).axe_bord = "Aucun" Or s1 >= 10 * données_noeuds(i).hef Then
                resultats_reactions(j, c).rc2elu = 0.0
            Else
                'calcul effort de cisaillement près du bord
                VRRCD = ((0.45 * Math.Sqrt(données_noeuds(i).dnom)) * Math.Pow((données_noeuds(i).lf / données_noeuds(i).dnom), 0.2)) * Math.Sqrt(fctk) * Math.Pow(s1, 1.5)
                'calcul de psird
                AV0c = 4.5 * Math.Pow(s1, 2.0)
                ' VRRCD above is 0.45·√dnom·(lf/dnom)^0.2·√fctk·s1^1.5. Example: dnom 16, lf 100,
                ' 25 MPa and s1 100 give about 1.8·1.443·5·1000 ≈ 12990. AV0c = 4.5·s1² is the
                ' reference for acv, which this call computes with s1 as its length argument.
                resultats_reactions(j, c).acv = surface_influence_bord_dalle(s1, noeud)
                'calcul de psirc
                psirc = 1.0
                'calcul de psinc
                psiaec = IIf((Math.Pow(1.5 * s1 / données_noeuds(i).beton_profondeur, 1 / 3)) >= 1, (Math.Pow(1.5 * s1 / données_noeuds(i).beton_profondeur, 1 / 3)), 1)
                'calcul de psikc
                psipiec = 1.0
                ' psiaec above is (1.5·s1/beton_profondeur)^(1/3) floored at 1, so s1 100 with
                ' depth 200 gives 0.909, hence 1. This call sets ev and cisaillement_bord. yj then
                ' becomes 1/(1 + 2|ev|/(3·s1)); ev 75 with s1 100 gives 0.667. The local ccrn
                ' holds the edge resistance and is separate from the node's ccrn.
                calcul_excentricite_bord_dalle(noeud, charge, appui)
                'calcul de psie
                yj = IIf((1 / (1 + 2 * Math.Abs(resultats_reactions(j, c).ev) / 3 / s1)) <= 1, 1 / (1 + 2 * Math.Abs(resultats_reactions(j, c).ev) / 3 / s1), 1)
                'calcul de Vr,k
                ccrn = VRRCD * resultats_reactions(j, c).acv / AV0c * psirc * psiaec * psipiec * yj * psib
                'calcul résistance cisaillement béton
                resultats_reactions(j, c).rc2elu = (cisaillement_bord) / (ccrn / données_noeuds(i).gamma_mc_c / rales)
            End If
            'Calcul résistance cisaillement béton levier
            resultats_reactions(j, c).acv2 = surface_influence_levier(données_noeuds(i).scrn, noeud)
            ' Lever resistance is the node's k times the cone base acn times the
            ' surface_influence_levier area over the squared scrn, with the edge, depth and
            ' cracking factors from the tension side. No eccentricity factor enters here.
            AVc = données_noeuds(i).k * acn * resultats_reactions(j, c).acv2 / scrn * avplcn * psiaecn * psib
            ' The action is cisaillement_max, not cisaillement_bord.
            resultats_reactions(j, c).rc3elu = (resultats_reactions(j, c).cisaillement_max) / (AVc / données_noeuds(i).gamma_mcp_c / rales)
            ' The governing shear ratio is the largest of the steel, edge and lever ratios; a
            ' skipped edge check contributes 0.
            resultats_reactions(j, c).rcelu = Math.Max(Math.Max(resultats_reactions(j, c).rc1elu, resultats_reactions(j, c).rc2elu), resultats_reactions(j, c).rc3elu)
            ' The interaction uses exponents of 1.5: ratios 0.6 and 0.5 give 0.465 + 0.354 ≈ 0.82.
            resultats_reactions(j, c).relu = resultats_reactions(j, c).rtelu ^ 1.5 + resultats_reactions(j, c).rcelu ^ 1.5

        End If

    End Sub
    ''' <summary>
    ''' Computes eny and enz for the cone check as tension-weighted positions. The formula chosen
    ''' depends on how many of the four stored tensions are positive. The four-tension case places
    ''' anchors 1 and 4 at -pdxm/2 and anchors 2 and 3 at +pdxm/2, and anchors 1 and 2 at -pdzm/2
    ''' and anchors 3 and 4 at +pdzm/2.
    ''' </summary>
    Private Sub calcul_excentricite_cone_béton(ByVal noeud As Integer, ByVal charge As Integer, ByVal appui As Integer)
        Dim pdxm As Double 'position des chevilles
        Dim xg1, xgp, xgl, ygt1 As Double
        Dim pdzm As Double
        Dim traction1 As Integer
        Dim i As Integer = noeud
        Dim j As Integer = appui
        Dim c As Integer = charge
        pdxm = données_noeuds(i).a
        pdzm = données_noeuds(i).b
        ' Counts anchors with strictly positive tension; zero and negative tensions are ignored.
        traction1 = 0
        If resultats_reactions(j, c).traction1 > 0 Then
            traction1 = traction1 + 1
        End If
        If resultats_reactions(j, c).traction2 > 0 Then
            traction1 = traction1 + 1
        End If
        If resultats_reactions(j, c).traction3 > 0 Then
            traction1 = traction1 + 1
        End If
        If resultats_reactions(j, c).traction4 > 0 Then
            traction1 = traction1 + 1
        End If
        ' With at most one tensioned anchor, both offsets are 0.
        If traction1 = 0 Or traction1 = 1 Then
            resultats_reactions(j, c).eny = 0.0
            resultats_reactions(j, c).enz = 0.0
        End If
        If traction1 = 2 Then
            If données_noeuds(i).nombre_chevilles = 2 Then
                If données_noeuds(i).axe_chevilles = "Y" And données_noeuds(i).normale_platine = "X" Or données_noeuds(i).axe_chevilles = "X" And données_noeuds(i).normale_platine = "Y" Or données_noeuds(i).axe_chevilles = "Y" And données_noeuds(i).normale_platine = "Z" Then
                    ' Weighted offset along pdxm. Example: t1 10, t2 30 and pdxm 200 give (3000 -
                    ' 1000) / 40 = 50. The listed normal/axis pairs take this branch; every other
                    ' pair takes the Else along pdzm.
                    resultats_reactions(j, c).eny = (resultats_reactions(j, c).traction2 * pdxm / 2 - resultats_reactions(j, c).traction1 * pdxm / 2) / (resultats_reactions(j, c).traction1 + resultats_reactions(j, c).traction2)
                    resultats_reactions(j, c).enz = 0.0
                Else
                    resultats_reactions(j, c).eny = 0.0
                    resultats_reactions(j, c).enz = (resultats_reactions(j, c).traction2 * pdzm / 2 - resultats_reactions(j, c).traction1 * pdzm / 2) / (resultats_reactions(j, c).traction1 + resultats_reactions(j, c).traction2)
                End If
            End If
            If données_noeuds(i).nombre_chevilles = 4 Then
                ' With four anchors, only the tensioned pairs (1,4) and (3,4) assign offsets.
                ' Pairs (1,2) and (2,3) and the diagonals leave eny and enz as they were.
                If resultats_reactions(j, c).traction1 > 0 And resultats_reactions(j, c).traction4 > 0 Then
                    resultats_reactions(j, c).eny = 0.0
                    resultats_reactions(j, c).enz = (resultats_reactions(j, c).traction4 * pdzm / 2 - resultats_reactions(j, c).traction1 * pdzm / 2) / (resultats_reactions(j, c).traction1 + resultats_reactions(j, c).traction4)
                End If
                If resultats_reactions(j, c).traction4 > 0 And resultats_reactions(j, c).traction3 > 0 Then
                    resultats_reactions(j, c).eny = (resultats_reactions(j, c).traction3 * pdxm / 2 - resultats_reactions(j, c).traction4 * pdxm / 2) / (resultats_reactions(j, c).traction3 + resultats_reactions(j, c).traction4)
                    resultats_reactions(j, c).enz = 0.0
                End If
            End If
        End If

        ' With three tensions, the formulas use t1, t3 and t4 only and subtract their weighted
        ' position from the fixed points -pdxm/6 and pdzm/6.
        If traction1 = 3 Then
            xg1 = -pdxm / 6
            xgp = pdzm / 6
            xgl = (resultats_reactions(j, c).traction3 * pdxm / 2 - (resultats_reactions(j, c).traction1 + resultats_reactions(j, c).traction4) * pdxm / 2) / (resultats_reactions(j, c).traction1 + resultats_reactions(j, c).traction3 + resultats_reactions(j, c).traction4)
            ygt1 = ((resultats_reactions(j, c).traction4 + resultats_reactions(j, c).traction3) * pdzm / 2 - resultats_reactions(j, c).traction1 * pdzm / 2) / (resultats_reactions(j, c).traction1 + resultats_reactions(j, c).traction3 + resultats_reactions(j, c).traction4)
            resultats_reactions(j, c).eny = xg1 - xgl
            resultats_reactions(j, c).enz = xgp - ygt1
        End If

        If traction1 = 4 Then
            ' Example: tensions 10, 20, 30 and 40 with pdxm 200 and pdzm 100 give eny = (5000 -
            ' 5000)/100 = 0 and enz = (3500 - 1500)/100 = 20.
            resultats_reactions(j, c).eny = ((resultats_reactions(j, c).traction2 + resultats_reactions(j, c).traction3) * pdxm / 2 - (resultats_reactions(j, c).traction1 + resultats_reactions(j, c).traction4) * pdxm / 2) / (resultats_reactions(j, c).traction1 + resultats_reactions(j, c).traction2 + resultats_reactions(j, c).traction3 + resultats_reactions(j, c).traction4)
            resultats_reactions(j, c).enz = ((resultats_reactions(j, c).traction3 + resultats_reactions(j, c).traction4) * pdzm / 2 - (resultats_reactions(j, c).traction1 + resultats_reactions(j, c).traction2) * pdzm / 2) / (resultats_reactions(j, c).traction1 + resultats_reactions(j, c).traction2 + resultats_reactions(j, c).traction3 + resultats_reactions(j, c).traction4)
        End If
    End Sub
    ''' <summary>
    ''' Prepares the splitting check. It clamps the stored tensions, chooses which anchors count
    ''' from the plate normal, anchor axis and edge axis, and sets eny2, enz2 and traction_fendage
    ''' for calcul_chevilles2.
    ''' </summary>
    Private Sub calcul_excentricite_fendage(ByVal noeud As Integer, ByVal charge As Integer, ByVal appui As Integer)
        Dim pdxm As Double
        Dim pdzm As Double
        ' Unlike in calcul_excentricite_cone_béton, i here is the support row and j the load
        ' index; the node is addressed by noeud.
        Dim i As Integer = appui
        Dim j As Integer = charge
        pdxm = données_noeuds(noeud).a
        pdzm = données_noeuds(noeud).b
        ' The clamp writes back into resultats_reactions, so any later reader of traction1 to
        ' traction4 for this support and load sees 0 in place of negative values.
        resultats_reactions(i, j).traction1 = conv(resultats_reactions(i, j).traction1)
        resultats_reactions(i, j).traction2 = conv(resultats_reactions(i, j).traction2)
        resultats_reactions(i, j).traction3 = conv(resultats_reactions(i, j).traction3)
        resultats_reactions(i, j).traction4 = conv(resultats_reactions(i, j).traction4)
        If données_noeuds(noeud).nombre_chevilles = 2 Then
            ' When the edge axis differs from the anchor axis, both offsets are 0 and only anchor
            ' 1's tension is taken.
            If données_noeuds(noeud).normale_platine = "X" And données_noeuds(noeud).axe_chevilles = "Y" And données_noeuds(noeud).axe_bord = "Z" Or données_noeuds(noeud).normale_platine = "Y" And données_noeuds(noeud).axe_chevilles = "X" And données_noeuds(noeud).axe_bord = "Z" Or données_noeuds(noeud).normale_platine = "Z" And données_noeuds(noeud).axe_chevilles = "Y" And données_noeuds(noeud).axe_bord = "X" Or données_noeuds(noeud).normale_platine = "X" And données_noeuds(noeud).axe_chevilles = "Z" And données_noeuds(noeud).axe_bord = "Y" Or données_noeuds(noeud).normale_platine = "Y" And données_noeuds(noeud).axe_chevilles = "Z" And données_noeuds(noeud).axe_bord = "X" Or données_noeuds(noeud).normale_platine = "Z" And données_noeuds(noeud).axe_chevilles = "X" And données_noeuds(noeud).axe_bord = "Y" Then
                resultats_reactions(i, j).eny2 = 0.0
                resultats_reactions(i, j).enz2 = 0.0
                traction_fendage = resultats_reactions(i, j).traction1
            End If
            ' When the edge axis equals the anchor axis, both tensions are summed and the offset
            ' runs along pdxm, with a guard against a zero sum. Example: t1 0, t2 6 and pdxm 200
            ' give eny2 = 600/6 = 100.
            If données_noeuds(noeud).normale_platine = "X" And données_noeuds(noeud).axe_chevilles = "Y" And données_noeuds(noeud).axe_bord = "Y" Or données_noeuds(noeud).normale_platine = "Y" And données_noeuds(noeud).axe_chevilles = "X" And données_noeuds(noeud).axe_bord = "X" Or données_noeuds(noeud).normale_platine = "Z" And données_noeuds(noeud).axe_chevilles = "Y" And données_noeuds(noeud).axe_bord = "Y" Then
                If resultats_reactions(i, j).traction1 + resultats_reactions(i, j).traction2 <> 0 Then
                    resultats_reactions(i, j).eny2 = (resultats_reactions(i, j).traction2 * pdxm / 2 - resultats_reactions(i, j).traction1 * pdxm / 2) / (resultats_reactions(i, j).traction1 + resultats_reactions(i, j).traction2)
                Else
                    resultats_reactions(i, j).eny2 = 0.0
                End If
                resultats_reactions(i, j).enz2 = 0
                traction_fendage = resultats_reactions(i, j).traction1 + resultats_reactions(i, j).traction2
            End If
            ' Same as above, with the offset along pdzm, for the remaining equal-axis
            ' combinations.
            If données_noeuds(noeud).normale_platine = "X" And données_noeuds(noeud).axe_chevilles = "Z" And données_noeuds(noeud).axe_bord = "Z" Or données_noeuds(noeud).normale_platine = "Y" And données_noeuds(noeud).axe_chevilles = "Z" And données_noeuds(noeud).axe_bord = "Z" Or données_noeuds(noeud).normale_platine = "Z" And données_noeuds(noeud).axe_chevilles = "X" And données_noeuds(noeud).axe_bord = "X" Then
                resultats_reactions(i, j).eny2 = 0.0
                If resultats_reactions(i, j).traction1 + resultats_reactions(i, j).traction2 <> 0 Then
                    resultats_reactions(i, j).enz2 = (resultats_reactions(i, j).traction2 * pdzm / 2 - resultats_reactions(i, j).traction1 * pdzm / 2) / (resultats_reactions(i, j).traction1 + resultats_reactions(i, j).traction2)
                Else
                    resultats_reactions(i, j).enz2 = 0.0
                End If
                traction_fendage = resultats_reactions(i, j).traction1 + resultats_reactions(i, j).traction2
            End If
        End If
        ' An anchor count other than 2 or 4 sets nothing here, so traction_fendage keeps its value
        ' from the previous call.
        If données_noeuds(noeud).nombre_chevilles = 4 Then
            ' For these normal/edge pairs, anchors 3 and 4 are taken with the offset along pdxm.
            ' Otherwise anchors 1 and 4 are taken with the offset along pdzm. A zero sum gives an
            ' offset of 0.
            If données_noeuds(noeud).normale_platine = "X" And données_noeuds(noeud).axe_bord = "Y" Or données_noeuds(noeud).normale_platine = "Y" And données_noeuds(noeud).axe_bord = "X" Or données_noeuds(noeud).normale_platine = "Z" And données_noeuds(noeud).axe_bord = "Y" Then
                If resultats_reactions(i, j).traction3 + resultats_reactions(i, j).traction4 <> 0 Then
                    resultats_reactions(i, j).eny2 = (resultats_reactions(i, j).traction3 * pdxm / 2 - resultats_reactions(i, j).traction4 * pdxm / 2) / (resultats_reactions(i, j).traction3 + resultats_reactions(i, j).traction4)
                Else
                    resultats_reactions(i, j).eny2 = 0.0
                End If
                resultats_reactions(i, j).enz2 = 0.0
                traction_fendage = resultats_reactions(i, j).traction3 + resultats_reactions(i, j).traction4
            Else
                resultats_reactions(i, j).eny2 = 0.0
                If resultats_reactions(i, j).traction1 + resultats_reactions(i, j).traction4 <> 0 Then
                    resultats_reactions(i, j).enz2 = (resultats_reactions(i, j).traction4 * pdzm / 2 - resultats_reactions(i, j).traction1 * pdzm / 2) / (resultats_reactions(i, j).traction1 + resultats_reactions(i, j).traction4)
                Else
                    resultats_reactions(i, j).enz2 = 0.0
                End If
                traction_fendage = resultats_reactions(i, j).traction1 + resultats_reactions(i, j).traction4
            End If
        End If
    End Sub
    ''' <summary>
    ''' Prepares the edge shear check by setting ev and cisaillement_bord from the plate normal,
    ''' anchor axis and edge axis. Offsets are weighted by absolute shear components, while
    ''' cisaillement_bord uses the signed cisaillement1 to cisaillement4 values.
    ''' </summary>
    Private Sub calcul_excentricite_bord_dalle(ByVal noeud As Integer, ByVal charge As Integer, ByVal appui As Integer)
        Dim pdxm As Double
        Dim pdzm As Double
        ' As in calcul_excentricite_fendage, i is the support row and j the load index.
        Dim i As Integer = appui
        Dim j As Integer = charge
        pdxm = données_noeuds(noeud).a
        pdzm = données_noeuds(noeud).b
        If données_noeuds(noeud).nombre_chevilles = 2 Then
            ' When the edge axis differs from the anchor axis, there is no offset and only the
            ' larger of the two anchor shears is taken.
            If données_noeuds(noeud).normale_platine = "X" And données_noeuds(noeud).axe_chevilles = "Y" And données_noeuds(noeud).axe_bord = "Z" Or données_noeuds(noeud).normale_platine = "Y" And données_noeuds(noeud).axe_chevilles = "X" And données_noeuds(noeud).axe_bord = "Z" Or données_noeuds(noeud).normale_platine = "Z" And données_noeuds(noeud).axe_chevilles = "Y" And données_noeuds(noeud).axe_bord = "X" Or données_noeuds(noeud).normale_platine = "X" And données_noeuds(noeud).axe_chevilles = "Z" And données_noeuds(noeud).axe_bord = "Y" Or données_noeuds(noeud).normale_platine = "Y" And données_noeuds(noeud).axe_chevilles = "Z" And données_noeuds(noeud).axe_bord = "X" Or données_noeuds(noeud).normale_platine = "Z" And données_noeuds(noeud).axe_chevilles = "X" And données_noeuds(noeud).axe_bord = "Y" Then
                resultats_reactions(i, j).ev = 0.0

                cisaillement_bord = Math.Max(resultats_reactions(i, j).cisaillement1, resultats_reactions(i, j).cisaillement2)
            End If
            If données_noeuds(noeud).normale_platine = "X" And données_noeuds(noeud).axe_chevilles = "Y" And données_noeuds(noeud).axe_bord = "Y" Or données_noeuds(noeud).normale_platine = "Y" And données_noeuds(noeud).axe_chevilles = "X" And données_noeuds(noeud).axe_bord = "X" Or données_noeuds(noeud).normale_platine = "Z" And données_noeuds(noeud).axe_chevilles = "Y" And données_noeuds(noeud).axe_bord = "Y" Then
                ' Equal-axis case along pdxm: the weights are |cisaillement21| and
                ' |cisaillement22|, and the shears are summed. Example: magnitudes 0 and 4 with
                ' pdxm 200 give ev = 400/4 = 100.
                If Math.Abs(resultats_reactions(i, j).cisaillement21) + Math.Abs(resultats_reactions(i, j).cisaillement22) <> 0 Then
                    resultats_reactions(i, j).ev = (Math.Abs(resultats_reactions(i, j).cisaillement22) * pdxm / 2 - Math.Abs(resultats_reactions(i, j).cisaillement21) * pdxm / 2) / (Math.Abs(resultats_reactions(i, j).cisaillement21) + Math.Abs(resultats_reactions(i, j).cisaillement22))
                Else
                    resultats_reactions(i, j).ev = 0.0
                End If
                cisaillement_bord = resultats_reactions(i, j).cisaillement1 + resultats_reactions(i, j).cisaillement2
            End If
            ' Same as above, with the offset along pdzm, for the other equal-axis combinations.
            If données_noeuds(noeud).normale_platine = "X" And données_noeuds(noeud).axe_chevilles = "Z" And données_noeuds(noeud).axe_bord = "Z" Or données_noeuds(noeud).normale_platine = "Y" And données_noeuds(noeud).axe_chevilles = "Z" And données_noeuds(noeud).axe_bord = "Z" Or données_noeuds(noeud).normale_platine = "Z" And données_noeuds(noeud).axe_chevilles = "X" And données_noeuds(noeud).axe_bord = "X" Then
                If Math.Abs(resultats_reactions(i, j).cisaillement21) + Math.Abs(resultats_reactions(i, j).cisaillement22) <> 0 Then
                    resultats_reactions(i, j).ev = (Math.Abs(resultats_reactions(i, j).cisaillement22) * pdzm / 2 - Math.Abs(resultats_reactions(i, j).cisaillement21) * pdzm / 2) / (Math.Abs(resultats_reactions(i, j).cisaillement21) + Math.Abs(resultats_reactions(i, j).cisaillement22))
                Else
                    resultats_reactions(i, j).ev = 0.0
                End If
                cisaillement_bord = resultats_reactions(i, j).cisaillement1 + resultats_reactions(i, j).cisaillement2
            End If
        End If
        If données_noeuds(noeud).nombre_chevilles = 4 Then
            If données_noeuds(noeud).normale_platine = "X" And données_noeuds(noeud).axe_bord = "Y" Or données_noeuds(noeud).normale_platine = "Y" And données_noeuds(noeud).axe_bord = "X" Or données_noeuds(noeud).normale_platine = "Z" And données_noeuds(noeud).axe_bord = "Y" Then
                ' Each side's weight is the larger magnitude of its pair, (22,23) against (21,24),
                ' along pdxm. cisaillement_bord adds the larger signed value of each pair.
                ' Example: weights 3 and 1 with pdxm 200 give ev = (300 - 100)/4 = 50.
                If Math.Max(Math.Abs(resultats_reactions(i, j).cisaillement22), Math.Abs(resultats_reactions(i, j).cisaillement23)) + Math.Max(Math.Abs(resultats_reactions(i, j).cisaillement21), Math.Abs(resultats_reactions(i, j).cisaillement24)) <> 0 Then
                    resultats_reactions(i, j).ev = (Math.Max(Math.Abs(resultats_reactions(i, j).cisaillement22), Math.Abs(resultats_reactions(i, j).cisaillement23)) * pdxm / 2 - Math.Max(Math.Abs(resultats_reactions(i, j).cisaillement21), Math.Abs(resultats_reactions(i, j).cisaillement24)) * pdxm / 2) / (Math.Max(Math.Abs(resultats_reactions(i, j).cisaillement22), Math.Abs(resultats_reactions(i, j).cisaillement23)) + Math.Max(Math.Abs(resultats_reactions(i, j).cisaillement21), Math.Abs(resultats_reactions(i, j).cisaillement24)))
                Else
                    resultats_reactions(i, j).ev = 0.0
                End If
                cisaillement_bord = Math.Max(resultats_reactions(i, j).cisaillement2, resultats_reactions(i, j).cisaillement3) + Math.Max(resultats_reactions(i, j).cisaillement1, resultats_reactions(i, j).cisaillement4)
            Else
                ' The other normal/edge pairs compare (14,13) against (11,12) along pdzm. They add
                ' the larger of shears 4 and 3 to the larger of shears 1 and 2.
                If Math.Max(Math.Abs(resultats_reactions(i, j).cisaillement14), Math.Abs(resultats_reactions(i, j).cisaillement13)) + Math.Max(Math.Abs(resultats_reactions(i, j).cisaillement11), Math.Abs(resultats_reactions(i, j).cisaillement12)) <> 0 Then
                    resultats_reactions(i, j).ev = (Math.Max(Math.Abs(resultats_reactions(i, j).cisaillement14), Math.Abs(resultats_reactions(i, j).cisaillement13)) * pdzm / 2 - Math.Max(Math.Abs(resultats_reactions(i, j).cisaillement11), Math.Abs(resultats_reactions(i, j).cisaillement12)) * pdzm / 2) / (Math.Max(Math.Abs(resultats_reactions(i, j).cisaillement14), Math.Abs(resultats_reactions(i, j).cisaillement13)) + Math.Max(Math.Abs(resultats_reactions(i, j).cisaillement11), Math.Abs(resultats_reactions(i, j).cisaillement12)))
                Else
                    resultats_reactions(i, j).ev = 0.0
                End If
                cisaillement_bord = Math.Max(resultats_reactions(i, j).cisaillement4, resultats_reactions(i, j).cisaillement3) + Math.Max(resultats_reactions(i, j).cisaillement1, resultats_reactions(i, j).cisaillement2)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Projected cone area, compared in calcul_chevilles2 with the squared spacing toto (scrn).
    ''' Each anchor's reach is toto/2 each way, cut to distance_bord_libre on the edge side and to
    ''' half of pdxm or pdzm between neighbours. The shape depends on the number of tensioned
    ''' anchors and on the normal, anchor axis and edge axis.
    ''' </summary>
    Public Function surface_influence_cone_béton(ByVal toto As Double, ByVal noeud As Integer, ByVal charge As Integer, ByVal appui As Integer) As Double
        Dim pdxm As Double
        Dim pdzm As Double
        Dim traction1 As Integer
        Dim s As Double
        Dim s1 As Double = données_noeuds(noeud).distance_bord_libre
        pdxm = données_noeuds(noeud).a
        pdzm = données_noeuds(noeud).b
        Dim i As Integer = appui
        Dim j As Integer = charge
        ' The tension count uses the same strict positive test as calcul_excentricite_cone_béton,
        ' so the area and the offsets agree on which anchors are active.
        traction1 = 0
        If resultats_reactions(i, j).traction1 > 0 Then
            traction1 = traction1 + 1
        End If
        If resultats_reactions(i, j).traction2 > 0 Then
            traction1 = traction1 + 1
        End If
        If resultats_reactions(i, j).traction3 > 0 Then
            traction1 = traction1 + 1
        End If
        If resultats_reactions(i, j).traction4 > 0 Then
            traction1 = traction1 + 1
        End If
        ' No anchor in tension gives zero area, which calcul_chevilles2 turns into a zero cone
        ' ratio.
        If traction1 = 0 Then
            s = 0.0
        End If
        If traction1 = 1 Then
            ' One anchor: (min(s1, toto/2) + toto/2)·toto. Example: toto 300 and s1 100 give
            ' 250·300 = 75000, against a reference of 90000.
            s = (Math.Min(s1, toto / 2) + toto / 2) * toto
        End If
        If traction1 = 2 Then
            If données_noeuds(noeud).nombre_chevilles = 2 Then
                ' The four tests decide whether the spacing term widens the factor (toto + 2·min)
                ' or the edge-side factor. A combination that none of them lists leaves s at 0.
                If données_noeuds(noeud).normale_platine = "X" And données_noeuds(noeud).axe_chevilles = "Y" And données_noeuds(noeud).axe_bord <> "Z" Or données_noeuds(noeud).normale_platine = "Y" And données_noeuds(noeud).axe_chevilles = "X" And données_noeuds(noeud).axe_bord <> "Z" Or données_noeuds(noeud).normale_platine = "Z" And données_noeuds(noeud).axe_chevilles = "Y" And données_noeuds(noeud).axe_bord <> "X" Then
                    s = (Math.Min(s1, toto / 2) + toto / 2) * (toto + 2 * Math.Min(pdxm / 2, toto / 2))
                End If
                If données_noeuds(noeud).normale_platine = "X" And données_noeuds(noeud).axe_chevilles = "Y" And données_noeuds(noeud).axe_bord = "Z" Or données_noeuds(noeud).normale_platine = "Y" And données_noeuds(noeud).axe_chevilles = "X" And données_noeuds(noeud).axe_bord = "Z" Or données_noeuds(noeud).normale_platine = "Z" And données_noeuds(noeud).axe_chevilles = "Y" And données_noeuds(noeud).axe_bord = "X" Then
                    s = (Math.Min(s1, toto / 2) + 2 * Math.Min(pdxm / 2, toto / 2) + toto / 2) * toto
                End If
                If données_noeuds(noeud).normale_platine = "X" And données_noeuds(noeud).axe_chevilles = "Z" And données_noeuds(noeud).axe_bord <> "Z" Or données_noeuds(noeud).normale_platine = "Y" And données_noeuds(noeud).axe_chevilles = "Z" And données_noeuds(noeud).axe_bord <> "Z" Or données_noeuds(noeud).normale_platine = "Z" And données_noeuds(noeud).axe_chevilles = "X" And données_noeuds(noeud).axe_bord <> "X" Then
                    s = (Math.Min(s1, toto / 2) + 2 * Math.Min(pdzm / 2, toto / 2) + toto / 2) * toto
                End If
                If données_noeuds(noeud).normale_platine = "X" And données_noeuds(noeud).axe_chevilles = "Z" And données_noeuds(noeud).axe_bord = "Z" Or données_noeuds(noeud).normale_platine = "Y" And données_noeuds(noeud).axe_chevilles = "Z" And données_noeuds(noeud).axe_bord = "Z" Or données_noeuds(noeud).normale_platine = "Z" And données_noeuds(noeud).axe_chevilles = "X" And données_noeuds(noeud).axe_bord = "X" Then
                    s = (Math.Min(s1, toto / 2) + toto / 2) * (toto + 2 * Math.Min(pdzm / 2, toto / 2))
                End If
            End If

            If données_noeuds(noeud).nombre_chevilles = 4 Then
                If données_noeuds(noeud).normale_platine = "X" And données_noeuds(noeud).axe_bord <> "Z" Or données_noeuds(noeud).normale_platine = "Y" And données_noeuds(noeud).axe_bord <> "Z" Or données_noeuds(noeud).normale_platine = "Z" And données_noeuds(noeud).axe_bord <> "X" Then
                    ' Two tensioned anchors on a four-anchor plate: the adjacent pairs (1,2)/(3,4)
                    ' and (1,4)/(2,3) select the pdxm or pdzm term. The diagonal pairs (1,3) and
                    ' (2,4) match neither test and leave s at 0.
                    If resultats_reactions(i, j).traction1 > (0.0) And resultats_reactions(i, j).traction2 > (0) Or resultats_reactions(i, j).traction3 > (0) And resultats_reactions(i, j).traction4 > (0) Then
                        s = (Math.Min(s1, toto / 2) + toto / 2) * (toto + 2 * Math.Min(pdxm / 2, toto / 2))
                    End If
                    If resultats_reactions(i, j).traction1 > (0) And resultats_reactions(i, j).traction4 > (0) Or resultats_reactions(i, j).traction2 > (0) And resultats_reactions(i, j).traction3 > (0) Then
                        s = toto * (Math.Min(s1, toto / 2) + 2 * Math.Min(pdzm / 2, toto / 2) + toto / 2)
                    End If
                Else
                    If resultats_reactions(i, j).traction1 > (0) And resultats_reactions(i, j).traction4 > (0) Or resultats_reactions(i, j).traction2 > (0) And resultats_reactions(i, j).traction3 > (0) Then
                        s = (Math.Min(s1, toto / 2) + toto / 2) * (toto + 2 * Math.Min(pdzm / 2, toto / 2))
                    End If
                    If resultats_reactions(i, j).traction1 > (0) And resultats_reactions(i, j).traction2 > (0) Or resultats_reactions(i, j).traction3 > (0) And resultats_reactions(i, j).traction4 > (0) Then
                        s = toto * (Math.Min(s1, toto / 2) + 2 * Math.Min(pdxm / 2, toto / 2) + toto / 2)
                    End If
                End If
            End If
        End If
        If traction1 = 3 Then
            If données_noeuds(noeud).normale_platine = "X" And données_noeuds(noeud).axe_bord <> "Z" Or données_noeuds(noeud).normale_platine = "Y" And données_noeuds(noeud).axe_bord <> "Z" Or données_noeuds(noeud).normale_platine = "Z" And données_noeuds(noeud).axe_bord <> "X" Then
                ' Three anchors: the first product covers a full band, and the second adds
                ' 2·(toto/2 - min(pdxm/2, toto/2))·min(pdzm/2, toto/2). The Else swaps pdxm and
                ' pdzm.
                s = (2 * Math.Min(s1, toto / 2) + 2 * Math.Min(pdzm / 2, toto / 2) + toto) * (toto / 2 + Math.Min(pdxm / 2, toto / 2)) + 2 * (toto / 2 - Math.Min(pdxm / 2, toto / 2)) * Math.Min(pdzm / 2, toto / 2)
            Else
                s = (2 * Math.Min(s1, toto / 2) + 2 * Math.Min(pdxm / 2, toto / 2) + toto) * (toto / 2 + Math.Min(pdzm / 2, toto / 2)) + 2 * (toto / 2 - Math.Min(pdzm / 2, toto / 2)) * Math.Min(pdxm / 2, toto / 2)
            End If
        End If

        If traction1 = 4 Then
            If données_noeuds(noeud).normale_platine = "X" And données_noeuds(noeud).axe_bord <> "Z" Or données_noeuds(noeud).normale_platine = "Y" And données_noeuds(noeud).axe_bord <> "Z" Or données_noeuds(noeud).normale_platine = "Z" And données_noeuds(noeud).axe_bord <> "X" Then
                ' Four anchors give a full rectangle. Example: toto 300, s1 200, pdxm 200 and pdzm
                ' 100 give (150 + 100 + 150)·(150 + 200 + 150) = 400·500 = 200000.
                s = (Math.Min(s1, toto / 2) + 2 * Math.Min(pdzm / 2, toto / 2) + toto / 2) * (toto / 2 + 2 * Math.Min(pdxm / 2, toto / 2) + toto / 2)
            Else
                s = (Math.Min(s1, toto / 2) + 2 * Math.Min(pdxm / 2, toto / 2) + toto / 2) * (toto / 2 + 2 * Math.Min(pdzm / 2, toto / 2) + toto / 2)
            End If
        End If
        ' If no branch assigned s, the Double default of 0 is returned.
        surface_influence_cone_béton = s
    End Function 'bon
    ''' <summary>
    ''' Area for the splitting check, built like the cone area with toto = scrsp but with no tension
    ''' test. The listed normal/axis/edge combinations decide whether a pdxm term, a pdzm term or no
    ''' spacing term widens the area; an unlisted combination returns 0.
    ''' </summary>
    Public Function surface_influence_fendage(ByVal toto As Double, ByVal noeud As Integer) As Double
        Dim s As Double
        Dim s1 As Double = données_noeuds(noeud).distance_bord_libre
        Dim pdxm, pdzm As Double
        pdxm = données_noeuds(noeud).a
        pdzm = données_noeuds(noeud).b
        Dim i As Integer = noeud
        If données_noeuds(i).nombre_chevilles = 2 Then
            If données_noeuds(i).normale_platine = "X" And données_noeuds(i).axe_chevilles = "Y" And données_noeuds(i).axe_bord = "Y" Or données_noeuds(i).normale_platine = "Y" And données_noeuds(i).axe_chevilles = "X" And données_noeuds(i).axe_bord = "X" Or données_noeuds(i).normale_platine = "Z" And données_noeuds(i).axe_chevilles = "Y" And données_noeuds(i).axe_bord = "Y" Then
                s = (Math.Min(s1, toto / 2) + toto / 2) * (toto + 2 * Math.Min(pdxm / 2, toto / 2))
            End If
            If données_noeuds(i).normale_platine = "X" And données_noeuds(i).axe_chevilles = "Y" And données_noeuds(i).axe_bord = "Z" Or données_noeuds(i).normale_platine = "Y" And données_noeuds(i).axe_chevilles = "X" And données_noeuds(i).axe_bord = "Z" Or données_noeuds(i).normale_platine = "Z" And données_noeuds(i).axe_chevilles = "Y" And données_noeuds(i).axe_bord = "X" Then
                s = (Math.Min(s1, toto / 2) + toto / 2) * toto
            End If
            If données_noeuds(i).normale_platine = "X" And données_noeuds(i).axe_chevilles = "Z" And données_noeuds(i).axe_bord = "Y" Or données_noeuds(i).normale_platine = "Y" And données_noeuds(i).axe_chevilles = "Z" And données_noeuds(i).axe_bord = "X" Or données_noeuds(i).normale_platine = "Z" And données_noeuds(i).axe_chevilles = "X" And données_noeuds(i).axe_bord = "Y" Then
                s = (Math.Min(s1, toto / 2) + toto / 2) * toto
            End If
            If données_noeuds(i).normale_platine = "X" And données_noeuds(i).axe_chevilles = "Z" And données_noeuds(i).axe_bord = "Z" Or données_noeuds(i).normale_platine = "Y" And données_noeuds(i).axe_chevilles = "Z" And données_noeuds(i).axe_bord = "Z" Or données_noeuds(i).normale_platine = "Z" And données_noeuds(i).axe_chevilles = "X" And données_noeuds(i).axe_bord = "X" Then
                s = (Math.Min(s1, toto / 2) + toto / 2) * (toto + 2 * Math.Min(pdzm / 2, toto / 2))
            End If
        End If
        ' With four anchors, the spacing term uses pdxm for these normal/edge pairs and pdzm
        ' otherwise, the same split that calcul_excentricite_fendage uses to choose anchor pairs.
        If données_noeuds(i).nombre_chevilles = 4 Then
            If données_noeuds(noeud).normale_platine = "X" And données_noeuds(noeud).axe_bord = "Y" Or données_noeuds(noeud).normale_platine = "Y" And données_noeuds(noeud).axe_bord = "X" Or données_noeuds(noeud).normale_platine = "Z" And données_noeuds(noeud).axe_bord = "Y" Then
                s = (Math.Min(s1, toto / 2) + toto / 2) * (toto + 2 * Math.Min(pdxm / 2, toto / 2))
            Else
                s = (Math.Min(s1, toto / 2) + toto / 2) * (toto + 2 * Math.Min(pdzm / 2, toto / 2))
            End If
        End If
        surface_influence_fendage = s
    End Function 'bon
    ''' <summary>
    ''' Area for the edge shear check, called with toto = s1. It is depth min(beton_profondeur,
    ''' 1.5·toto) times a width of 3·toto plus the spacing term, each half capped at 1.5·toto.
    ''' calcul_chevilles2 compares it with 4.5·toto².
    ''' </summary>
    Public Function surface_influence_bord_dalle(ByVal toto As Double, ByVal noeud As Integer) As Double
        Dim s As Double
        Dim s1 As Double = données_noeuds(noeud).distance_bord_libre
        Dim pdxm, pdzm As Double
        pdxm = données_noeuds(noeud).a
        pdzm = données_noeuds(noeud).b
        Dim i As Integer = noeud

        If données_noeuds(i).nombre_chevilles = 2 Then
            If données_noeuds(i).normale_platine = "X" And données_noeuds(i).axe_chevilles = "Y" And données_noeuds(i).axe_bord = "Y" Or données_noeuds(i).normale_platine = "Y" And données_noeuds(i).axe_chevilles = "X" And données_noeuds(i).axe_bord = "X" Or données_noeuds(i).normale_platine = "Z" And données_noeuds(i).axe_chevilles = "Y" And données_noeuds(i).axe_bord = "Y" Then
                ' Example: toto 100, beton_profondeur 120 and pdxm 200 give 120·(300 + 200) =
                ' 60000, against a reference of 45000.
                s = Math.Min(données_noeuds(i).beton_profondeur, 1.5 * toto) * (3 * toto + 2 * Math.Min(pdxm / 2, 1.5 * toto))
            End If

            If données_noeuds(i).normale_platine = "X" And données_noeuds(i).axe_chevilles = "Y" And données_noeuds(i).axe_bord = "Z" Or données_noeuds(i).normale_platine = "Y" And données_noeuds(i).axe_chevilles = "X" And données_noeuds(i).axe_bord = "Z" Or données_noeuds(i).normale_platine = "Z" And données_noeuds(i).axe_chevilles = "Y" And données_noeuds(i).axe_bord = "X" Then
                ' When the edge axis differs from the anchor axis, the width is just 3·toto, so at
                ' full depth the area equals the reference 4.5·toto².
                s = Math.Min(données_noeuds(i).beton_profondeur, 1.5 * toto) * 3 * toto
            End If
            If données_noeuds(i).normale_platine = "X" And données_noeuds(i).axe_chevilles = "Z" And données_noeuds(i).axe_bord = "Y" Or données_noeuds(i).normale_platine = "Y" And données_noeuds(i).axe_chevilles = "Z" And données_noeuds(i).axe_bord = "X" Or données_noeuds(i).normale_platine = "Z" And données_noeuds(i).axe_chevilles = "X" And données_noeuds(i).axe_bord = "Y" Then
                s = Math.Min(données_noeuds(i).beton_profondeur, 1.5 * toto) * 3 * toto
            End If
            If données_noeuds(i).normale_platine = "X" And données_noeuds(i).axe_chevilles = "Z" And données_noeuds(i).axe_bord = "Z" Or données_noeuds(i).normale_platine = "Y" And données_noeuds(i).axe_chevilles = "Z" And données_noeuds(i).axe_bord = "Z" Or données_noeuds(i).normale_platine = "Z" And données_noeuds(i).axe_chevilles = "X" And données_noeuds(i).axe_bord = "X" Then
                s = Math.Min(données_noeuds(i).beton_profondeur, 1.5 * toto) * (3 * toto + 2 * Math.Min(pdzm / 2, 1.5 * toto))
            End If
        End If
        ' Four anchors choose pdxm or pdzm by the same normal/edge test as the other helpers.
        ' Other anchor counts return 0.
        If données_noeuds(i).nombre_chevilles = 4 Then
            If données_noeuds(noeud).normale_platine = "X" And données_noeuds(noeud).axe_bord = "Y" Or données_noeuds(noeud).normale_platine = "Y" And données_noeuds(noeud).axe_bord = "X" Or données_noeuds(noeud).normale_platine = "Z" And données_noeuds(noeud).axe_bord = "Y" Then
                s = Math.Min(données_noeuds(i).beton_profondeur, 1.5 * toto) * (3 * toto + 2 * Math.Min(pdxm / 2, 1.5 * toto))
            Else
                s = Math.Min(données_noeuds(i).beton_profondeur, 1.5 * toto) * (3 * toto + 2 * Math.Min(pdzm / 2, 1.5 * toto))
            End If
        End If
        surface_influence_bord_dalle = s
    End Function 'bon
    ''' <summary>
    ''' Area for the lever shear check, with toto = scrn. It builds candidate rectangles from the
    ''' edge distance, toto and the spacing, each side capped, and returns the smallest. Anchor
    ''' counts other than 2 or 4 return 0.
    ''' </summary>
    Public Function surface_influence_levier(ByVal toto As Double, ByVal noeud As Integer) As Double
        Dim s0, smin, smin1, smin2, s00, s2, s1 As Double
        Dim s01 As Double = données_noeuds(noeud).distance_bord_libre
        Dim pdxm, pdzm As Double
        pdxm = données_noeuds(noeud).a
        pdzm = données_noeuds(noeud).b
        Dim i As Integer = noeud
        If données_noeuds(i).nombre_chevilles = 2 Then
            If données_noeuds(i).normale_platine = "X" And données_noeuds(i).axe_chevilles = "Y" Or données_noeuds(i).normale_platine = "Y" And données_noeuds(i).axe_chevilles = "X" Or données_noeuds(i).normale_platine = "Z" And données_noeuds(i).axe_chevilles = "Y" Then
                ' Example: s01 100, toto 300 and pdxm 200 give smin2 = 100·(100 + 150) = 25000 and
                ' smin1 = (150 + 100)·200 = 50000, so the result is 25000.
                smin2 = Math.Min(s01, toto) * (Math.Min(pdxm / 2, toto / 2) + toto / 2)
                smin1 = (toto / 2 + Math.Min(toto / 2, s01)) * (Math.Min(pdxm, toto))
                smin = Math.Min(smin2, smin1)
            Else
                smin2 = Math.Min(s01, toto) * (Math.Min(pdzm / 2, toto / 2) + toto / 2)
                smin1 = (toto / 2 + Math.Min(toto / 2, s01)) * (Math.Min(pdzm, toto))
                smin = Math.Min(smin2, smin1)
            End If
        End If
        If données_noeuds(i).nombre_chevilles = 4 Then
            ' With four anchors, the result is the smallest of four candidates, two for each
            ' direction.
            s1 = Math.Min(s01, toto) * (Math.Min(pdxm / 2, toto / 2) + toto / 2)
            s2 = (Math.Min(pdzm / 2, toto / 2) + Math.Min(toto / 2, s01)) * (Math.Min(pdxm, toto))
            s00 = Math.Min(s01, toto) * (Math.Min(pdzm / 2, toto / 2) + toto / 2)
            s0 = (Math.Min(toto / 2, pdxm / 2) + Math.Min(toto / 2, s01)) * (Math.Min(pdzm, toto))
            smin = Math.Min(Math.Min(s1, s2), Math.Min(s00, s0))
        End If
        surface_influence_levier = smin
    End Function 'bon
    ''' <summary>
    ''' Clamps negatives to 0: -5 gives 0 and 3.2 gives 3.2. IIf returns an Object, which is
    ''' converted back to Double on return. It is used for tension sums and for the in-place clamp
    ''' in calcul_excentricite_fendage.
    ''' </summary>
    Public Function conv(ByVal var As Double) As Double
        conv = IIf(var < 0, 0, var)
    End Function

End Module
