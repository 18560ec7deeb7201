Imports System.Data.OleDb
Public Class Pannes_acier

    Private Sub Pannes_acier_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CenterToScreen()
        Assemblages_soudure.remplir_liste(profilé, "SELECT PROFILE FROM OMARO ORDER BY PROFILE")
        Assemblages_soudure.remplir_liste(matériau, "SELECT MATERIAU FROM MATERIAU ORDER BY MATERIAU")
        ' Setting the index raises pose_SelectedIndexChanged, which shows the plumb-purlin drawing
        ' at load; the two lists are filled just before, so calculer finds catalogue entries to
        ' pick.
        pose.SelectedIndex = 0
    End Sub

    Private Sub pose_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pose.SelectedIndexChanged
        ' Index 0 is the plumb layout and any other index the tilted one; IIf reads both resources
        ' before choosing.
        PictureBox3.Image = IIf(pose.SelectedIndex = 0, My.Resources.Resources.pannes_aplomb, My.Resources.Resources.pannes_deversees)
    End Sub

    ''' <summary>
    ''' EC3 checks of a catalogue profile on two supports (gamma M0 = 1): biaxial bending on the
    ''' elastic moduli, shear on the shear sections the calculation uses (Solveur), and the
    ''' deflection under G + Q1 + psi0 Q2 against L/200, each with its ratio under the governing
    ''' combination.
    ''' </summary>
    Private Sub calculer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calculer.Click
        Dim reader As OleDbDataReader
        Dim IY, IZ, WFY, WFZ, WY, WZ, YOUNG, ELASTIQUE As Double
        Try
            ' The span is typed in m and kept in mm, so that with loads in N/mm (kN/m² times m)
            ' moments come out in N.mm and stresses in MPa.
            Dim L As Double = CDbl(portee.Text) * 1000
            ' kdef is passed as 0, so the SLS columns 2-3 take G with factor 1; the plumb flag is
            ' pose index 0. Example: a spacing of 1.5 m and G = 0.3 kN/m² give 0.45 N/mm of
            ' vertical dead load before the factors.
            Dim q As Double(,) = Pannes_bois.combinaisons(CDbl(entraxe.Text), CDbl(pente.Text), pose.SelectedIndex = 0, CDbl(val_G.Text), CDbl(val_S.Text), CDbl(val_W.Text), CDbl(psi0_S.Text), CDbl(psi0_W.Text), 0)
            If profilé.SelectedIndex < 0 Or matériau.SelectedIndex < 0 Then
                MsgBox("Profilé ou matériau non défini")
                Exit Sub
            End If
            ' Units as Données_récupération reads them: inertias in cm4, moduli in cm3.
            Mycommand.CommandText = "SELECT IY, IZ, WFY, WFZ, WY, WZ FROM OMARO WHERE PROFILE = ?"
            Mycommand.Parameters.Clear()
            Mycommand.Parameters.AddWithValue("PROFILE", profilé.SelectedItem.ToString)
            reader = Mycommand.ExecuteReader
            While reader.Read
                ' cm4 become mm4 (times 10^4) and cm3 become mm3 (times 10^3); WY and WZ are used
                ' as read. If several rows match, the last one read wins.
                IY = CDbl(reader.GetValue(0)) * 10000
                IZ = CDbl(reader.GetValue(1)) * 10000
                WFY = CDbl(reader.GetValue(2)) * 1000
                WFZ = CDbl(reader.GetValue(3)) * 1000
                WY = CDbl(reader.GetValue(4))
                WZ = CDbl(reader.GetValue(5))
            End While
            reader.Close()
            Mycommand.CommandText = "SELECT YOUNG, ELASTIQUE FROM MATERIAU WHERE MATERIAU = ?"
            Mycommand.Parameters.Clear()
            Mycommand.Parameters.AddWithValue("MATERIAU", matériau.SelectedItem.ToString)
            reader = Mycommand.ExecuteReader
            While reader.Read
                YOUNG = CDbl(reader.GetValue(0))
                ELASTIQUE = CDbl(reader.GetValue(1))
            End While
            reader.Close()

            ' Ratios start at 0 and each check uses >=, so when two combinations give the same
            ' ratio the later one's text is shown.
            Dim ratio(2) As Double, texte(2) As String
            ' k = 0 is the snow-leading combination and k = 1 the wind-leading one, in the order
            ' combinaisons builds them.
            For k = 0 To 1
                ' On each axis M = q L²/8 is divided by that axis's elastic modulus, and the two
                ' stresses are added. Example: q = 2 N/mm and L = 5000 mm give M = 6.25e6 N.mm;
                ' with WFY = 100 000 mm³ that is 62.5 MPa.
                Dim sigma As Double = q(k, 0) * L ^ 2 / 8 / WFY + q(k, 1) * L ^ 2 / 8 / WFZ
                If sigma / ELASTIQUE >= ratio(0) Then
                    ratio(0) = sigma / ELASTIQUE
                    texte(0) = "Flexion déviée : σ = My/Wel,y + Mz/Wel,z = " & Format(sigma, "0.00") & " MPa, fy = " & Format(ELASTIQUE, "0.0") & " MPa"
                End If
                ' The strong-axis shear goes to the web (WZ), the weak-axis one to the flanges (WY).
                Dim tau As Double = Math.Max(q(k, 0) * L / 2 / WZ, q(k, 1) * L / 2 / WY)
                ' Multiplying tau by √3 compares it with fy/√3, the shear limit the text prints.
                If tau * Math.Sqrt(3) / ELASTIQUE >= ratio(1) Then
                    ratio(1) = tau * Math.Sqrt(3) / ELASTIQUE
                    texte(1) = "Cisaillement : τ = " & Format(tau, "0.00") & " MPa, fy/√3 = " & Format(ELASTIQUE / Math.Sqrt(3), "0.00") & " MPa"
                End If
                ' The deflection 5 q L⁴ / (384 E I) is taken on each axis from the SLS loads, and
                ' the two components are combined as the length of the vector.
                Dim fleche As Double = 5 * L ^ 4 / 384 / YOUNG * Math.Sqrt((q(k, 2) / IY) ^ 2 + (q(k, 3) / IZ) ^ 2)
                ' The limit is L/200, for example 25 mm for a 5 m span.
                If fleche / (L / 200) >= ratio(2) Then
                    ratio(2) = fleche / (L / 200)
                    texte(2) = "Flèche : w = " & Format(fleche, "0.0") & " mm, L/200 = " & Format(L / 200, "0.0") & " mm"
                End If
            Next
            resultats.Text = ""
            For i = 0 To 2
                resultats.Text &= texte(i) & vbLf & "    ratio = " & Format(ratio(i), "0.000") & vbLf
            Next
        Catch ex As Exception
            ' Any failed conversion, missing selection or database error ends here with the same
            ' message; results already shown stay, since resultats is cleared only after every
            ' check has run.
            MsgBox("Une erreur de saisie a été commise.")
        End Try
    End Sub

    Private Sub Bouton_fermer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bouton_fermer.Click
        Me.Close()
    End Sub

End Class
