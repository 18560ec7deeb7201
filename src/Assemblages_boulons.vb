Public Class Assemblages_boulons

    Private Sub Assemblages_boulons_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CenterToScreen()
        nombre.SelectedIndex = 0
        diametre_boulons.SelectedItem = "M16"
    End Sub

    Private Sub nombre_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nombre.SelectedIndexChanged
        ' Two bolts a apart take bending about Y over the lever arm H; four bolts make an a x b rectangle.
        Label_h.Visible = nombre.SelectedIndex = 0
        val_h.Visible = Label_h.Visible
        Unite_h.Visible = Label_h.Visible
        Label_b.Visible = Not Label_h.Visible
        val_b.Visible = Label_b.Visible
        Unite_b.Visible = Label_b.Visible
    End Sub

    Private Sub calculer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calculer.Click
        Dim r As structure_resultats_efforts
        Try
            ' Axes as for Assemblages: X normal to the plate, the two bolts along Y. Moments are
            ' given in N.m and the formulas take N.mm. As in the calculation, magnitudes are used.
            r.Type = "Boulons"
            r.normale = "X"
            r.orientation = "Y"
            r.nombre = CInt(nombre.SelectedItem)
            r.diametre = CStr(diametre_boulons.SelectedItem)
            r.a = CDbl(val_a.Text)
            If r.nombre = 2 Then r.h = CDbl(val_h.Text) Else r.b = CDbl(val_b.Text)
            r.contrainte_adm_traction = CDbl(val_contrainte_adm_traction.Text)
            r.contrainte_adm_cisaillement = CDbl(val_contrainte_adm_cisaillement.Text)
            calcul_assemblage_seul(r, 0, Math.Abs(CDbl(val_N.Text)), Math.Abs(CDbl(val_Vy.Text)), Math.Abs(CDbl(val_Vz.Text)), _
                Math.Abs(CDbl(val_Mx.Text)) * 1000, Math.Abs(CDbl(val_My.Text)) * 1000, Math.Abs(CDbl(val_Mz.Text)) * 1000)
            resultats.Text = "Traction par boulon = " & Format(r.traction, "0.0") & " N" & vbLf & "Cisaillement par boulon = " & Format(r.cisaillement, "0.0") & " N" & vbLf & _
                "σ traction = " & Format(r.contrainte_traction, "0.00") & " MPa" & vbLf & "τ cisaillement = " & Format(r.contrainte_cisaillement, "0.00") & " MPa" & vbLf & _
                "Ratio traction = " & Format(r.ratio_boulon_traction, "0.000") & vbLf & "Ratio cisaillement = " & Format(r.ratio_boulon_cisaillement, "0.000") & vbLf & _
                "Ratio combiné = " & Format(r.ratio_boulon_combine, "0.000")
        Catch ex As Exception
            MsgBox("Une erreur de saisie a été commise.")
        End Try
    End Sub

    Private Sub Bouton_fermer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bouton_fermer.Click
        Me.Close()
    End Sub

End Class
