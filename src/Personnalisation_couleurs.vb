' Lets the user view and change the seventeen display colours held in the couleur_ and
' couleurText_ variables, and stores them in couleur.txt beside the executable. On load,
' lecture_couleur reads the file through a temporary copy, and each colour becomes the background
' of its own PictureBox. Clicking a box opens ColorDialog1 on that colour and, on OK, updates both
' the variable and the box. Enregistrer writes all seventeen values back as ARGB integers, one per
' line, in the order the reader expects, then closes the form.
Option Strict Off
Imports VB = Microsoft.VisualBasic
Public Class Personnalisation_couleurs

    ''' <summary>
    ''' Runs when the form opens: centres it, refreshes the colour variables from couleur.txt, then
    ''' copies each one into its PictureBox so the boxes show the stored values.
    ''' </summary>
    Private Sub Personnalisation_couleurs_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CenterToScreen() 'centre le popup
        ' Must come before the BackColor assignments below, otherwise the boxes would show
        ' whatever the variables held beforehand.
        lecture_couleur()
        ' PictureBox1 to PictureBox17 follow the same order as the lines of couleur.txt, and each
        ' click handler below relies on this pairing.
        PictureBox1.BackColor = couleur_fond
        PictureBox2.BackColor = couleur_corniere1
        PictureBox3.BackColor = couleur_corniere2
        PictureBox4.BackColor = couleur_H1
        PictureBox5.BackColor = couleur_H2
        PictureBox6.BackColor = couleur_rec1
        PictureBox7.BackColor = couleur_rec2
        PictureBox8.BackColor = couleur_rond
        PictureBox9.BackColor = couleur_demih1
        PictureBox10.BackColor = couleur_demih2
        PictureBox11.BackColor = couleur_u1
        PictureBox12.BackColor = couleur_u2
        PictureBox13.BackColor = couleur_forces
        PictureBox14.BackColor = couleur_moments
        PictureBox15.BackColor = couleur_lineique
        PictureBox16.BackColor = couleurText_barre
        PictureBox17.BackColor = couleurText_noeud
    End Sub

    ''' <summary>
    ''' Reads couleur.txt line by line into the seventeen colour variables; each line holds one
    ''' integer produced by Color.ToArgb.
    ''' </summary>
    Sub lecture_couleur()

        ' File.Copy without an overwrite flag raises if the target already exists, so a leftover
        ' couleurprov.clp is removed first.
        If fichier_present(Application.StartupPath, "couleurprov.clp") = True Then
            System.IO.File.Delete(Application.StartupPath & "\couleurprov.clp")
        End If

        ' The values are read from this copy, so couleur.txt itself is never held open by this
        ' method; if couleur.txt is absent this call raises, because error trapping starts only
        ' below.
        System.IO.File.Copy(Application.StartupPath & "\couleur.txt", Application.StartupPath & "\couleurprov.clp")

        'lecture du fichier
        FileOpen(3, Application.StartupPath & "\couleurprov.clp", OpenMode.Input)
        ' From here on, a line that is missing or not a valid integer makes its statement fail
        ' silently and leaves that variable at its previous value, and reading goes on; past the
        ' end of the file every remaining read fails the same way.
        On Error Resume Next
        ' Example: a line reading -65536 is 0xFFFF0000 as a signed integer, which FromArgb turns
        ' into opaque red (alpha 255, red 255), so opaque colours appear in the file as negative
        ' numbers.
        couleur_fond = System.Drawing.Color.FromArgb(Integer.Parse(VB.LineInput(3)))
        couleur_corniere1 = System.Drawing.Color.FromArgb(Integer.Parse(VB.LineInput(3)))
        couleur_corniere2 = System.Drawing.Color.FromArgb(Integer.Parse(VB.LineInput(3)))
        couleur_H1 = System.Drawing.Color.FromArgb(Integer.Parse(VB.LineInput(3)))
        couleur_H2 = System.Drawing.Color.FromArgb(Integer.Parse(VB.LineInput(3)))
        couleur_rec1 = System.Drawing.Color.FromArgb(Integer.Parse(VB.LineInput(3)))
        couleur_rec2 = System.Drawing.Color.FromArgb(Integer.Parse(VB.LineInput(3)))
        couleur_rond = System.Drawing.Color.FromArgb(Integer.Parse(VB.LineInput(3)))
        couleur_demih1 = System.Drawing.Color.FromArgb(Integer.Parse(VB.LineInput(3)))
        couleur_demih2 = System.Drawing.Color.FromArgb(Integer.Parse(VB.LineInput(3)))
        couleur_u1 = System.Drawing.Color.FromArgb(Integer.Parse(VB.LineInput(3)))
        couleur_u2 = System.Drawing.Color.FromArgb(Integer.Parse(VB.LineInput(3)))
        couleur_forces = System.Drawing.Color.FromArgb(Integer.Parse(VB.LineInput(3)))
        couleur_moments = System.Drawing.Color.FromArgb(Integer.Parse(VB.LineInput(3)))
        couleur_lineique = System.Drawing.Color.FromArgb(Integer.Parse(VB.LineInput(3)))
        couleurText_barre = System.Drawing.Color.FromArgb(Integer.Parse(VB.LineInput(3)))
        ' Seventeenth and last value; adding a colour means adding a line here, in Enregistrer and
        ' in the Load handler, each at the same position.
        couleurText_noeud = System.Drawing.Color.FromArgb(Integer.Parse(VB.LineInput(3)))


        ' The copy must be closed before File.Delete can remove it.
        FileClose(3)
        System.IO.File.Delete(Application.StartupPath & "\couleurprov.clp")

    End Sub

    ''' <summary>
    ''' Overwrites couleur.txt with the current colours and closes the form; this form writes the
    ''' file only here, so closing it any other way leaves the file as it was.
    ''' </summary>
    Private Sub Enregistrer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Enregistrer.Click

        ' OpenMode.Output creates the file or empties an existing one, so all seventeen lines are
        ' rewritten each time.
        FileOpen(4, Application.StartupPath & "\couleur.txt", OpenMode.Output)
        ' Written in exactly the order lecture_couleur reads them; swapping two lines here would
        ' swap those colours on the next load.
        PrintLine(4, couleur_fond.ToArgb.ToString)
        PrintLine(4, couleur_corniere1.ToArgb.ToString)
        PrintLine(4, couleur_corniere2.ToArgb.ToString)
        PrintLine(4, couleur_H1.ToArgb.ToString)
        PrintLine(4, couleur_H2.ToArgb.ToString)
        PrintLine(4, couleur_rec1.ToArgb.ToString)
        PrintLine(4, couleur_rec2.ToArgb.ToString)
        PrintLine(4, couleur_rond.ToArgb.ToString)
        PrintLine(4, couleur_demih1.ToArgb.ToString)
        PrintLine(4, couleur_demih2.ToArgb.ToString)
        PrintLine(4, couleur_u1.ToArgb.ToString)
        PrintLine(4, couleur_u2.ToArgb.ToString)
        PrintLine(4, couleur_forces.ToArgb.ToString)
        PrintLine(4, couleur_moments.ToArgb.ToString)
        PrintLine(4, couleur_lineique.ToArgb.ToString)
        PrintLine(4, couleurText_barre.ToArgb.ToString)
        PrintLine(4, couleurText_noeud.ToArgb.ToString)
        FileClose(4)
        ' Runs after FileClose so the file is complete before the form goes away.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Every PictureBox click handler follows this pattern for its own variable; the dialog opens
    ''' on the current colour so the user starts from it.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ColorDialog1.Color = couleur_fond
        ' On Cancel nothing changes; on OK the variable is updated at once, while the file changes
        ' only when Enregistrer is clicked.
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            couleur_fond = ColorDialog1.Color
            PictureBox1.BackColor = couleur_fond
        End If
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        ColorDialog1.Color = couleur_corniere1
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            couleur_corniere1 = ColorDialog1.Color
            PictureBox2.BackColor = couleur_corniere1
        End If
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        ColorDialog1.Color = couleur_corniere2
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            couleur_corniere2 = ColorDialog1.Color
            PictureBox3.BackColor = couleur_corniere2
        End If
    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        ColorDialog1.Color = couleur_H1
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            couleur_H1 = ColorDialog1.Color
            PictureBox4.BackColor = couleur_H1
        End If
    End Sub

    Private Sub PictureBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        ColorDialog1.Color = couleur_H2
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            couleur_H2 = ColorDialog1.Color
            PictureBox5.BackColor = couleur_H2
        End If
    End Sub

    Private Sub PictureBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        ColorDialog1.Color = couleur_rec1
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            couleur_rec1 = ColorDialog1.Color
            PictureBox6.BackColor = couleur_rec1
        End If
    End Sub

    Private Sub PictureBox7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        ColorDialog1.Color = couleur_rec2
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            couleur_rec2 = ColorDialog1.Color
            PictureBox7.BackColor = couleur_rec2
        End If
    End Sub

    Private Sub PictureBox8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click
        ColorDialog1.Color = couleur_rond
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            couleur_rond = ColorDialog1.Color
            PictureBox8.BackColor = couleur_rond
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as above; each handler must name the same variable in all three places, or the
    ''' box and the saved value would drift apart.
    ''' </summary>
    Private Sub PictureBox9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox9.Click
        ColorDialog1.Color = couleur_demih1
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            couleur_demih1 = ColorDialog1.Color
            PictureBox9.BackColor = couleur_demih1
        End If
    End Sub

    Private Sub PictureBox10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox10.Click
        ColorDialog1.Color = couleur_demih2
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            couleur_demih2 = ColorDialog1.Color
            PictureBox10.BackColor = couleur_demih2
        End If
    End Sub

    Private Sub PictureBox11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox11.Click
        ColorDialog1.Color = couleur_u1
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            couleur_u1 = ColorDialog1.Color
            PictureBox11.BackColor = couleur_u1
        End If
    End Sub

    Private Sub PictureBox12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox12.Click
        ColorDialog1.Color = couleur_u2
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            couleur_u2 = ColorDialog1.Color
            PictureBox12.BackColor = couleur_u2
        End If
    End Sub

    Private Sub PictureBox13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox13.Click
        ColorDialog1.Color = couleur_forces
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            couleur_forces = ColorDialog1.Color
            PictureBox13.BackColor = couleur_forces
        End If
    End Sub

    Private Sub PictureBox14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox14.Click
        ColorDialog1.Color = couleur_moments
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            couleur_moments = ColorDialog1.Color
            PictureBox14.BackColor = couleur_moments
        End If
    End Sub

    Private Sub PictureBox15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox15.Click
        ColorDialog1.Color = couleur_lineique
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            couleur_lineique = ColorDialog1.Color
            PictureBox15.BackColor = couleur_lineique
        End If
    End Sub

    Private Sub PictureBox16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox16.Click
        ColorDialog1.Color = couleurText_barre
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            couleurText_barre = ColorDialog1.Color
            PictureBox16.BackColor = couleurText_barre
        End If
    End Sub

    ''' <summary>
    ''' Last handler, paired with the seventeenth line of couleur.txt; a new colour needs its own
    ''' PictureBox and a handler built the same way.
    ''' </summary>
    Private Sub PictureBox17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox17.Click
        ColorDialog1.Color = couleurText_noeud
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            couleurText_noeud = ColorDialog1.Color
            PictureBox17.BackColor = couleurText_noeud
        End If
    End Sub
End Class
