''' <summary>
''' Lets the user pick one of six numbered choices by clicking an image, then hands off to the next
''' form. Each of the six handlers closes this form, stores its number (1 to 6) in the shared
''' type_charpente variable declared outside this class, and shows the default Charpente_form02
''' instance. Three other images only display a message and change nothing.
''' </summary>
Public Class Charpente_form01
    Private Sub Charpente_form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Centers the form on the screen each time it loads.
        CenterToScreen()
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ' The handler keeps running after Close, so the assignment and Show below still execute.
        Me.Close()
        ' The value is set before Charpente_form02 is shown, so it is already in place when that
        ' form opens.
        type_charpente = 1
        Charpente_form02.Show()
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Me.Close()
        type_charpente = 2
        Charpente_form02.Show()
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        Me.Close()
        type_charpente = 3
        Charpente_form02.Show()
    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        Me.Close()
        type_charpente = 4
        Charpente_form02.Show()
    End Sub

    Private Sub PictureBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        Me.Close()
        type_charpente = 5
        Charpente_form02.Show()
    End Sub

    Private Sub PictureBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        Me.Close()
        type_charpente = 6
        Charpente_form02.Show()
    End Sub

    Private Sub PictureBox9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click
        ' Images 9 to 11 only show a message box: type_charpente is left unchanged and this form
        ' stays open.
        MsgBox("En cours de développement")
    End Sub

    Private Sub PictureBox10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click
        MsgBox("En cours de développement")
    End Sub

    Private Sub PictureBox11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click
        MsgBox("En cours de développement")
    End Sub
End Class
