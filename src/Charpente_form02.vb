' Collects frame dimensions, two profile choices and a material, then opens the calculation form.
' Loading fills the three lists from the database; clicking the picture converts the inputs into
' shared values, checks the angle and selections, then closes this form and shows
' Charpente_form03.
Imports System.Data.OleDb
Public Class Charpente_form02

    Private Sub Charpente_form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CenterToScreen()

        Dim reader As OleDbDataReader 'charge les données profils/matériaux des piliers/arbalétriers

        ' ListBox1 and ListBox2 get the same profiles from one read, but each keeps its own
        ' selection.
        Mycommand.CommandText = "SELECT PROFILE FROM OMARO ORDER BY PROFILE"
        reader = Mycommand.ExecuteReader
        While reader.Read
            ListBox1.Items.Add(reader.GetString(0))
            ListBox2.Items.Add(reader.GetString(0))
        End While

        ' The reader is closed before Mycommand runs again, because an open reader blocks another
        ' ExecuteReader on the same connection.
        reader.Close()

        Mycommand.CommandText = "SELECT MATERIAU FROM MATERIAU ORDER BY MATERIAU"
        reader = Mycommand.ExecuteReader
        While reader.Read
            ListBox3.Items.Add(reader.GetString(0))
        End While

        reader.Close()

    End Sub
    ' Fin Charpente_form02_Load

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click ' Lancement de la form 3 de calcul
        Try

            ' Non-numeric text fails this conversion and jumps to the input-error message.
            C_hauteur = hauteur.Text 'transforme en double les données string
            C_angle = angle.Text
            C_largeur = largeur.Text
            C_entraxe = entraxe.Text
            C_longueur = longueur.Text

            ' Angles from 5 to 75 inclusive pass, so an angle of 80 shows the unsupported-angle
            ' message.
            If C_angle >= 5 And C_angle <= 75 Then
                If Not ListBox1.SelectedIndex < 0 And Not ListBox2.SelectedIndex < 0 And Not ListBox3.SelectedIndex < 0 Then
                    Close()
                    Charpente_form03.Show()
                Else
                    MsgBox("Profilés ou matériau non défini")
                End If
            Else
                MsgBox("L'angle défini n'est pas pris en charge.")
            End If

            C_poteau = ListBox1.SelectedItem
            C_arbaletrier = ListBox2.SelectedItem
            C_materiau = ListBox3.SelectedItem

        Catch ex As Exception
            MsgBox("Une erreur de saisie a été commise.")

        End Try
    End Sub

End Class
