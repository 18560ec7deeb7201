Public Class Pannes_bois

    ' Strength classes (EN 338, EN 14080): fm,k, fv,k and E0,mean in MPa, then gamma M.
    Private ReadOnly valeurs_classes(,) As Double = {{18, 3.4, 9000, 1.3}, {24, 4, 11000, 1.3}, {30, 4, 12000, 1.3}, {24, 3.5, 11500, 1.25}, {28, 3.5, 12600, 1.25}}

    ''' <summary>
    ''' Line loads (N/mm) on a purlin of the given spacing (m) for each of the two combinations,
    ''' snow leading then wind leading: columns 0-1 the ULS load 1.35 G + 1.5 Q1 + 1.5 psi0 Q2 on the
    ''' strong (z) and weak (y) axes of the section, columns 2-3 the SLS load (1 + kdef) G + Q1 +
    ''' psi0 Q2 (psi2 = 0 for snow and wind). G (kN/m² of roof) and S (kN/m² of horizontal
    ''' projection) act downwards, W (kN/m² of roof) normal to the roof. A plumb purlin takes the
    ''' vertical load on its strong axis, a tilted one (perpendicular to the roof) the normal load.
    ''' </summary>
    Friend Shared Function combinaisons(ByVal entraxe As Double, ByVal pente As Double, ByVal aplomb As Boolean, ByVal G As Double, ByVal S As Double, ByVal W As Double, ByVal psi0_S As Double, ByVal psi0_W As Double, ByVal kdef As Double) As Double(,)
        Dim c As Double = Math.Cos(pente * Math.PI / 180)
        Dim sn As Double = Math.Sin(pente * Math.PI / 180)
        Dim vertical() As Double = {G * entraxe, S * c * entraxe, 0}, normal() As Double = {0, 0, W * entraxe}
        Dim coefs(,) As Double = {{1.35, 1.5, 1.5 * psi0_W, 1 + kdef, 1, psi0_W}, {1.35, 1.5 * psi0_S, 1.5, 1 + kdef, psi0_S, 1}}
        Dim q(1, 3) As Double
        For k = 0 To 1
            For i = 0 To 2
                Dim qz As Double = If(aplomb, vertical(i) + normal(i) * c, vertical(i) * c + normal(i))
                Dim qy As Double = If(aplomb, normal(i) * sn, vertical(i) * sn)
                q(k, 0) += coefs(k, i) * qz
                q(k, 1) += coefs(k, i) * qy
                q(k, 2) += coefs(k, 3 + i) * qz
                q(k, 3) += coefs(k, 3 + i) * qy
            Next
        Next
        Return q
    End Function

    Private Sub Pannes_bois_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CenterToScreen()
        pose.SelectedIndex = 0
        classe.SelectedIndex = 1
    End Sub

    Private Sub pose_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pose.SelectedIndexChanged
        PictureBox3.Image = IIf(pose.SelectedIndex = 0, My.Resources.Resources.pannes_aplomb, My.Resources.Resources.pannes_deversees)
    End Sub

    ''' <summary>
    ''' EC5 checks of a rectangular b x h purlin on two supports: biaxial bending (6.1.6, km = 0.7),
    ''' shear with kcr (6.1.7) and the final deflection against L/200, each with its ratio under
    ''' the governing combination.
    ''' </summary>
    Private Sub calculer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calculer.Click
        Try
            Dim L As Double = CDbl(portee.Text) * 1000
            Dim b As Double = CDbl(val_b.Text)
            Dim h As Double = CDbl(val_h.Text)
            Dim j As Integer = classe.SelectedIndex
            Dim q As Double(,) = combinaisons(CDbl(entraxe.Text), CDbl(pente.Text), pose.SelectedIndex = 0, CDbl(val_G.Text), CDbl(val_S.Text), CDbl(val_W.Text), CDbl(psi0_S.Text), CDbl(psi0_W.Text), CDbl(kdef.Text))
            Dim fm As Double = CDbl(kmod.Text) * valeurs_classes(j, 0) / valeurs_classes(j, 3)
            Dim fv As Double = CDbl(kmod.Text) * valeurs_classes(j, 1) / valeurs_classes(j, 3)
            Dim kcr_ As Double = CDbl(kcr.Text)
            Dim ratio(2) As Double, texte(2) As String
            For k = 0 To 1
                Dim sigma_y As Double = q(k, 0) * L ^ 2 / 8 / (b * h ^ 2 / 6)
                Dim sigma_z As Double = q(k, 1) * L ^ 2 / 8 / (h * b ^ 2 / 6)
                Dim r As Double = Math.Max(sigma_y / fm + 0.7 * sigma_z / fm, 0.7 * sigma_y / fm + sigma_z / fm)
                If r >= ratio(0) Then
                    ratio(0) = r
                    texte(0) = "Flexion déviée : σm,y,d = " & Format(sigma_y, "0.00") & " MPa, σm,z,d = " & Format(sigma_z, "0.00") & " MPa, fm,d = " & Format(fm, "0.00") & " MPa"
                End If
                Dim tau As Double = 1.5 * Math.Sqrt(q(k, 0) ^ 2 + q(k, 1) ^ 2) * L / 2 / (kcr_ * b * h)
                If tau / fv >= ratio(1) Then
                    ratio(1) = tau / fv
                    texte(1) = "Cisaillement : τd = " & Format(tau, "0.00") & " MPa, fv,d = " & Format(fv, "0.00") & " MPa"
                End If
                Dim fleche As Double = 5 * L ^ 4 / 384 / valeurs_classes(j, 2) * Math.Sqrt((q(k, 2) / (b * h ^ 3 / 12)) ^ 2 + (q(k, 3) / (h * b ^ 3 / 12)) ^ 2)
                If fleche / (L / 200) >= ratio(2) Then
                    ratio(2) = fleche / (L / 200)
                    texte(2) = "Flèche finale : w = " & Format(fleche, "0.0") & " mm, L/200 = " & Format(L / 200, "0.0") & " mm"
                End If
            Next
            resultats.Text = ""
            For i = 0 To 2
                resultats.Text &= texte(i) & vbLf & "    ratio = " & Format(ratio(i), "0.000") & vbLf
            Next
        Catch ex As Exception
            MsgBox("Une erreur de saisie a été commise.")
        End Try
    End Sub

    Private Sub Bouton_fermer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bouton_fermer.Click
        Me.Close()
    End Sub

End Class
