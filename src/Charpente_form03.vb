''' <summary>
''' Collects site inputs for a roof structure and shows snow loads that are recomputed whenever the
''' snow region or altitude changes. Both change handlers pass the region, the parsed altitude and
''' the shared roof angle c_angle to calcul_charge_neige, which writes the shared c_sk and c_sad,
''' and then display those rounded to one decimal. Button6 copies every field into shared variables,
''' including the displayed rounded loads, and then calls calcul_charpente. The other buttons only
''' open other forms.
''' </summary>
Public Class Charpente_form03
    Private Sub Charpente_form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Setting altitude.Text below raises the altitude TextChanged handler, so a load
        ' computation runs during Load with whatever region is selected at that moment.
        Me.CenterToScreen()

        orographie.Text = "1"
        altitude.Text = "200"
        rugosite.SelectedIndex = 0


    End Sub

    Private Sub carte_vent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles carte_vent.Click

        Charpente_form04.Show()

    End Sub

    Private Sub region_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles region_neige.SelectedIndexChanged

        ' Any failure, such as altitude text that CDbl cannot parse, is swallowed, so sk and sad
        ' keep their previous values while the user is still typing.
        Try


            calcul_charge_neige(region_neige.Text, CDbl(altitude.Text), c_angle)
            ' Button6 later reads these boxes back, so these rounded figures are the ones that
            ' reach calcul_charpente.
            sk.Text = CStr(Math.Round(c_sk, 1))
            sad.Text = CStr(Math.Round(c_sad, 1))
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' This repeats the region handler so that a change to either input refreshes the loads.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles altitude.TextChanged

        Try


            calcul_charge_neige(region_neige.Text, CDbl(altitude.Text), c_angle)
            sk.Text = CStr(Math.Round(c_sk, 1))
            sad.Text = CStr(Math.Round(c_sad, 1))
        Catch

        End Try
    End Sub
    ''' <summary>
    ''' Results go into the shared c_sk and c_sad rather than being returned. c_sk comes from a
    ''' per-region base plus a piecewise-linear altitude term, c_sad is a fixed value per region,
    ''' and both are then scaled by the shape coefficient and by the cosine of the angle in degrees.
    ''' Altitudes of 200 or less, including negative ones, fall into the first band.
    ''' </summary>
    Public Sub calcul_charge_neige(ByVal region As String, ByVal altitude As Double, ByVal angle As Double)

        ' No band covers altitudes above 2000 m, so c_sk and c_sad are left as they are.
        If altitude > 2000 Then Exit Sub

        '==============================================================================================
        'CALCUL DES CHARGES DE NEIGE EN FONCTION DE LA REGION ET DE L'ALTITUDE 
        '==============================================================================================

        'region A1 
        If region = "A1" Then

            'altitude <= 200 
            If altitude <= 200 Then c_sk = 45

            'altitude >200m <=500
            If altitude > 200 And altitude <= 500 Then c_sk = 45 + altitude / 10 - 20

            'altitude >500m <=1000
            If altitude > 500 And altitude <= 1000 Then c_sk = 45 + 1.5 * altitude / 10 - 45

            'altitude >1000m <=2000
            If altitude > 1000 And altitude <= 2000 Then c_sk = 45 + 3.5 * altitude / 10 - 245

            'neige accidentelle sous abri
            c_sad = 0


        End If
        'region A2 
        If region = "A2" Then

            'altitude <= 200 
            If altitude <= 200 Then c_sk = 45

            'altitude >200
            If altitude > 200 And altitude <= 500 Then c_sk = 45 + altitude / 10 - 20

            'altitude >500m 
            If altitude > 500 And altitude <= 1000 Then c_sk = 45 + 1.5 * altitude / 10 - 45

            'altitude >1000  
            If altitude > 1000 And altitude <= 2000 Then c_sk = 45 + 3.5 * altitude / 10 - 245

            'neige accidentelle sous abri
            c_sad = 100

        End If
        'region B1 
        If region = "B1" Then

            'altitude:<=200 
            If altitude <= 200 Then c_sk = 55

            'altitude <= 500 et >200 
            If altitude > 200 And altitude <= 500 Then c_sk = 55 + altitude / 10 - 20

            'altitude >500m <=1000
            If altitude > 500 And altitude <= 1000 Then c_sk = 55 + 1.5 * altitude / 10 - 45

            'altitude >1000m <=2000
            If altitude > 1000 And altitude <= 2000 Then c_sk = 55 + 3.5 * altitude / 10 - 245

            'neige accidentelle sous abri
            c_sad = 100

        End If
        'region B2 
        If region = "B2" Then

            'altitude <=200 
            If altitude <= 200 Then c_sk = 55

            ' The bands join without jumps; for example, at 1000 m band three gives 55 + 150 - 45
            ' = 160, and band four gives 55 + 350 - 245 = 160.
            If altitude > 200 And altitude <= 500 Then c_sk = 55 + altitude / 10 - 20

            If altitude > 500 And altitude <= 1000 Then c_sk = 55 + 1.5 * altitude / 10 - 45

            If altitude > 1000 And altitude <= 2000 Then c_sk = 55 + 3.5 * altitude / 10 - 245

            'neige accidentelle sous abri
            c_sad = 135

        End If
        'region C1 
        If region = "C1" Then

            'altitude <=200 
            If altitude <= 200 Then c_sk = 65

            If altitude > 200 And altitude <= 500 Then c_sk = 65 + altitude / 10 - 20

            If altitude > 500 And altitude <= 1000 Then c_sk = 65 + 1.5 * altitude / 10 - 45

            If altitude > 1000 And altitude <= 2000 Then c_sk = 65 + 3.5 * altitude / 10 - 245

            'neige accidentelle sous abri
            c_sad = 0

        End If
        'region C2 
        If region = "C2" Then

            'altitude <=200 
            If altitude <= 200 Then c_sk = 65

            If altitude > 200 And altitude <= 500 Then c_sk = 65 + altitude / 10 - 20

            If altitude > 500 And altitude <= 1000 Then c_sk = 65 + 1.5 * altitude / 10 - 45

            If altitude > 1000 And altitude <= 2000 Then c_sk = 65 + 3.5 * altitude / 10 - 245

            'neige accidentelle sous abri
            c_sad = 135

        End If
        'region D 
        If region = "D" Then

            'altitude <=200 
            If altitude <= 200 Then c_sk = 90

            If altitude > 200 And altitude <= 500 Then c_sk = 90 + altitude / 10 - 20

            If altitude > 500 And altitude <= 1000 Then c_sk = 90 + 1.5 * altitude / 10 - 45

            If altitude > 1000 And altitude <= 2000 Then c_sk = 90 + 3.5 * altitude / 10 - 245

            'neige accidentelle sous abri
            c_sad = 180

        End If
        'region E
        If region = "E" Then

            'altitude <=200 
            If altitude <= 200 Then c_sk = 140

            ' Region E uses steeper slopes but is still continuous; at 500 m, band two gives 140 +
            ' 75 - 30 = 185, and band three gives 140 + 175 - 130 = 185.
            If altitude > 200 And altitude <= 500 Then c_sk = 140 + 1.5 * altitude / 10 - 30

            If altitude > 500 And altitude <= 1000 Then c_sk = 140 + 3.5 * altitude / 10 - 130

            If altitude > 1000 And altitude <= 2000 Then c_sk = 140 + 7 * altitude / 10 - 480

            'neige accidentelle sous abri
            c_sad = 0

        End If

        ' The coefficient falls linearly from 0.8 at 30 degrees to 0 at 60 degrees; at 45 degrees
        ' it is 0.8 * 15 / 30 = 0.4.
        If angle <= 30 Then coef_forme = 0.8
        If angle > 30 And angle <= 60 Then coef_forme = 0.8 * (60 - angle) / 30
        ' At exactly 60 degrees the previous line already yields 0, so the overlap of the two
        ' conditions is harmless.
        If angle >= 60 Then coef_forme = 0

        ' The angle is converted to radians first. Worked example: region B1 at 350 m gives 55 +
        ' 35 - 20 = 70, and at 45 degrees this becomes 70 * 0.4 * 0.7071, about 19.8.
        c_sk = Math.Cos(angle * Math.PI / 180) * coef_forme * c_sk
        c_sad = Math.Cos(angle * Math.PI / 180) * coef_forme * c_sad
    End Sub

    Private Sub carte_neige_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles carte_neige.Click

        Charpente_form05.Show()

    End Sub

    ''' <summary>
    ''' These navigation buttons only show other forms and pass them no values.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Charpente_form06.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Charpente_form08.Show()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Charpente_form09.Show()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Charpente_form10.Show()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Charpente_form11.Show()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click

        Try
            ' Each shared variable is assigned as soon as its conversion succeeds, so an exception
            ' partway through leaves the earlier ones already overwritten.
            c_g = CDbl(G.Text)
            c_vbase = CDbl(Vbase.Text)
            c_rugosite = rugosite.SelectedIndex
            c_rugosite_string = CStr(rugosite.SelectedItem)
            c_orographie = CDbl(orographie.Text)
            c_sk = CDbl(sk.Text)

            ' An empty sad box counts as zero load, while non-numeric text raises an exception and
            ' leads to the message below.
            If Not sad.Text = "" Then c_sad = CDbl(sad.Text)
            If sad.Text = "" Then c_sad = 0

            c_region = region_neige.Text
            c_altitude = CDbl(altitude.Text)

            ' This runs only when every conversion above succeeded.
            calcul_charpente()

        Catch ex As Exception
            MsgBox("Une erreur de saisie a été commise.")
        End Try
    End Sub


End Class
