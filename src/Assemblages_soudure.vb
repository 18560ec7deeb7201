Imports System.Data.OleDb
Public Class Assemblages_soudure

    ''' <summary>
    ''' Fills a list with the first column of a catalogue query, as Charpente_form02 does.
    ''' </summary>
    Friend Shared Sub remplir_liste(ByVal liste As ListBox, ByVal requete As String)
        Dim reader As OleDbDataReader
        Mycommand.CommandText = requete
        reader = Mycommand.ExecuteReader
        While reader.Read
            liste.Items.Add(reader.GetString(0))
        End While
        reader.Close()
    End Sub

    Private Sub Assemblages_soudure_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CenterToScreen()
        remplir_liste(matériau, "SELECT MATERIAU FROM MATERIAU ORDER BY MATERIAU")
        disposition.SelectedIndex = 0
    End Sub

    Private Sub disposition_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles disposition.SelectedIndexChanged
        PictureBox1.Image = Choose(disposition.SelectedIndex + 1, My.Resources.Resources.soudure_2cordons, My.Resources.Resources.soudure_4cordons, My.Resources.Resources.soudure_circulaire)
        ' A circular weld needs only its diameter, given in a.
        Label_b.Visible = disposition.SelectedIndex < 2
        val_b.Visible = Label_b.Visible
        Unite_b.Visible = Label_b.Visible
    End Sub

    Private Sub matériau_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles matériau.SelectedIndexChanged
        ' The material gives the yield strength (beta of the weld) and the allowable; both stay editable.
        Mycommand.CommandText = "SELECT ELASTIQUE, ADMISSIBLE FROM MATERIAU WHERE MATERIAU = ?"
        Mycommand.Parameters.Clear()
        Mycommand.Parameters.AddWithValue("MATERIAU", matériau.SelectedItem.ToString)
        Dim reader As OleDbDataReader = Mycommand.ExecuteReader
        While reader.Read
            val_limite.Text = CStr(reader.GetValue(0))
            val_contrainte_adm.Text = CStr(reader.GetValue(1))
        End While
        reader.Close()
    End Sub

    Private Sub calculer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles calculer.Click
        Dim r As structure_resultats_efforts
        Try
            ' Local axes of the weld (repere_cordon): X normal to the joint plane, the two welds of
            ' length a along Y, b apart along Z; four welds make an a x b rectangle. Moments are
            ' given in N.m and the formulas take N.mm. As in the calculation, magnitudes are used.
            Dim N As Double = Math.Abs(CDbl(val_N.Text))
            Dim Vy As Double = Math.Abs(CDbl(val_Vy.Text))
            Dim Vz As Double = Math.Abs(CDbl(val_Vz.Text))
            Dim Mt As Double = Math.Abs(CDbl(val_Mx.Text)) * 1000
            Dim Mfy As Double = Math.Abs(CDbl(val_My.Text)) * 1000
            Dim Mfz As Double = Math.Abs(CDbl(val_Mz.Text)) * 1000
            r.Type = "Soudures"
            r.normale = "X"
            r.orientation = "Y"
            r.nombre = 2
            r.a = CDbl(val_a.Text)
            r.apotheme = CDbl(val_apotheme.Text)
            r.contrainte_adm_soudure = CDbl(val_contrainte_adm.Text)
            Dim limite As Double = CDbl(val_limite.Text)
            If disposition.SelectedIndex < 2 Then
                r.nombre = 2 * (disposition.SelectedIndex + 1)
                r.b = CDbl(val_b.Text)
                calcul_assemblage_seul(r, limite, N, Vy, Vz, Mt, Mfy, Mfz)
            Else
                ' Circular weld of diameter D = a: area pi.D.a, bending modulus pi.D².a/4, torsion
                ' modulus pi.D².a/2. Its normal stress and its shear along the weld go in as My and
                ' Mx of a two-weld joint with a = b = throat = 1, whose formulas give sigma perp =
                ' tau perp = sigma / Sqrt(2), tau para and the equivalent stress.
                Dim A As Double = Math.PI * r.a * r.apotheme
                Dim W As Double = Math.PI * r.a ^ 2 * r.apotheme / 4
                Dim sigma As Double = N / A + Math.Sqrt(Mfy ^ 2 + Mfz ^ 2) / W
                Dim tau As Double = Math.Sqrt(Vy ^ 2 + Vz ^ 2) / A + Mt / W / 2
                r.a = 1
                r.b = 1
                r.apotheme = 1
                calcul_assemblage_seul(r, limite, 0, 0, 0, tau, sigma, 0)
            End If
            resultats.Text = "σ perp = " & Format(r.sigma_perp, "0.00") & " MPa" & vbLf & "τ perp = " & Format(r.to_perp, "0.00") & " MPa" & vbLf & _
                "τ para = " & Format(r.to_para, "0.00") & " MPa" & vbLf & "σ eq = " & Format(r.contrainte_soudure, "0.00") & " MPa" & vbLf & _
                "Ratio soudure = " & Format(r.ratio_soudure, "0.000")
        Catch ex As Exception
            MsgBox("Une erreur de saisie a été commise.")
        End Try
    End Sub

    Private Sub Bouton_fermer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bouton_fermer.Click
        Me.Close()
    End Sub

End Class
