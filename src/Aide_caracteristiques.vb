''' <summary>
''' Displays a help window in which exactly one of nine controls is visible at a time: Label1 when
''' the form loads, then the control that matches the last button clicked. Each button handler sets
''' all nine Visible properties explicitly, so the result never depends on which control was shown
''' before or on the order of clicks. A control added to this set needs a line in every handler, or
''' it stays visible after its own button has been clicked.
''' </summary>
Public Class Aide_caracteristiques


    Private Sub Aide_caracteristiques_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Places the form in the middle of the screen each time it loads, before the controls are
        ' set up.
        CenterToScreen()

        ' Starting state: only Label1 shows, and every control tied to a button stays hidden until
        ' that button is clicked.
        Me.Label1.Visible = True
        Me.corniere.Visible = False
        Me.U.Visible = False
        Me.H.Visible = False
        Me.rec_plein.Visible = False
        Me.rec_creux.Visible = False
        Me.rond.Visible = False
        Me.T.Visible = False
        Me.moisee.Visible = False
    End Sub

    ''' <summary>
    ''' Hides Label1 as well; no handler sets it visible again, so it comes back only through the
    ''' Load handler.
    ''' </summary>
    Private Sub Bouton_H_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bouton_H.Click
        Me.Label1.Visible = False
        Me.corniere.Visible = False
        Me.U.Visible = False
        Me.H.Visible = True
        Me.rec_plein.Visible = False
        Me.rec_creux.Visible = False
        Me.rond.Visible = False
        Me.T.Visible = False
        Me.moisee.Visible = False
    End Sub

    ''' <summary>
    ''' Same pattern as the other handlers: U becomes the only visible control, whatever was showing
    ''' before.
    ''' </summary>
    Private Sub Bouton_U_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bouton_U.Click
        Me.Label1.Visible = False
        Me.corniere.Visible = False
        Me.U.Visible = True
        Me.H.Visible = False
        Me.rec_plein.Visible = False
        Me.rec_creux.Visible = False
        Me.rond.Visible = False
        Me.T.Visible = False
        Me.moisee.Visible = False
    End Sub


    ''' <summary>
    ''' Shows rec_creux alone; rec_plein is hidden here, so the two are never visible together.
    ''' </summary>
    Private Sub Bouton_RECcreux_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bouton_RECcreux.Click
        Me.Label1.Visible = False
        Me.corniere.Visible = False
        Me.U.Visible = False
        Me.H.Visible = False
        Me.rec_plein.Visible = False
        Me.rec_creux.Visible = True
        Me.rond.Visible = False
        Me.T.Visible = False
        Me.moisee.Visible = False
    End Sub

    ''' <summary>
    ''' Shows rec_plein alone; clicking the same button twice leaves the display unchanged.
    ''' </summary>
    Private Sub Bouton_RECplein_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bouton_RECplein.Click
        Me.Label1.Visible = False
        Me.corniere.Visible = False
        Me.U.Visible = False
        Me.H.Visible = False
        Me.rec_plein.Visible = True
        Me.rec_creux.Visible = False
        Me.rond.Visible = False
        Me.T.Visible = False
        Me.moisee.Visible = False
    End Sub

    ''' <summary>
    ''' Makes rond the only visible control and hides the other eight.
    ''' </summary>
    Private Sub Bouton_rond_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bouton_rond.Click
        Me.Label1.Visible = False
        Me.corniere.Visible = False
        Me.U.Visible = False
        Me.H.Visible = False
        Me.rec_plein.Visible = False
        Me.rec_creux.Visible = False
        Me.rond.Visible = True
        Me.T.Visible = False
        Me.moisee.Visible = False
    End Sub

    ''' <summary>
    ''' Makes corniere the only visible control and hides the other eight.
    ''' </summary>
    Private Sub Bouton_corniere_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bouton_corniere.Click
        Me.Label1.Visible = False
        Me.corniere.Visible = True
        Me.U.Visible = False
        Me.H.Visible = False
        Me.rec_plein.Visible = False
        Me.rec_creux.Visible = False
        Me.rond.Visible = False
        Me.T.Visible = False
        Me.moisee.Visible = False
    End Sub

    ''' <summary>
    ''' Makes T the only visible control and hides the other eight.
    ''' </summary>
    Private Sub Bouton_T_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bouton_T.Click
        Me.Label1.Visible = False
        Me.corniere.Visible = False
        Me.U.Visible = False
        Me.H.Visible = False
        Me.rec_plein.Visible = False
        Me.rec_creux.Visible = False
        Me.rond.Visible = False
        Me.T.Visible = True
        Me.moisee.Visible = False
    End Sub

    ''' <summary>
    ''' Makes moisee the only visible control and hides the other eight.
    ''' </summary>
    Private Sub Bouton_moisé_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bouton_moisé.Click
        Me.Label1.Visible = False
        Me.corniere.Visible = False
        Me.U.Visible = False
        Me.H.Visible = False
        Me.rec_plein.Visible = False
        Me.rec_creux.Visible = False
        Me.rond.Visible = False
        Me.T.Visible = False
        Me.moisee.Visible = True
    End Sub

    ''' <summary>
    ''' Closes this help window; nothing here records which control was showing.
    ''' </summary>
    Private Sub Fermer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fermer.Click
        Me.Close()
    End Sub

End Class
