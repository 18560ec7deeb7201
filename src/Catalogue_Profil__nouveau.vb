''' <summary>
''' Lets the user define a new cross-section and add it to the OMARO table. Picking a section type
''' in ListBox1 shows only the matching dimension boxes and preview image, then empties every box.
''' Each edit of a dimension box reruns calcul_caracteristiques, which parses the dimensions into
''' the shared fields and writes the computed properties into the result boxes. Button1 calls
''' enregistrement, which builds a new row from the result boxes and from those shared fields, so
''' the saved shear areas and torsion moduli reflect the values calcul_caracteristiques last parsed.
''' After a save attempt this form closes and the catalogue form is shown again.
''' </summary>
Public Class Catalogue_Profilé_nouveau

    ''' <summary>
    ''' Dimensions and results shared by calcul_caracteristiques, which assigns them, and
    ''' enregistrement, which reads h, b, t, tw, tf and diametre again for the columns it computes
    ''' itself. diametre is set only for Tube creux, and d only for Pièce moisée.
    ''' </summary>
    Private h, b, diametre, t, d, tw, tf, ax, it, iy, iz, wfy, wfz As Double

    'Centrage fenêtre
    Private Sub Catalogue_Profilé_nouveau_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CenterToScreen()

        'cacher image boite à outils
        corniere_mini.Visible = False
        U_mini.Visible = False
        H_mini.Visible = False
        rond_mini.Visible = False
        RECcreux_mini.Visible = False
        RECplein_mini.Visible = False
        té_mini.Visible = False
        moisee_mini.Visible = False

        'invisible appel fleche            
        Label2.Visible = False
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label19.Visible = False
    End Sub

    ''' <summary>
    ''' Each branch sets the visibility of every caption and input box itself, so switching types
    ''' never leaves a field of the previous type visible. A text matching no branch leaves the
    ''' layout unchanged but still empties the boxes below.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

        ' Cornière and REC creux share one layout: h, b and a single thickness t typed into
        ' val_tw.
        If ListBox1.Text = "Cornière" Or ListBox1.Text = "REC creux" Then

            Label2.Visible = True
            Label3.Visible = True
            Label4.Visible = True
            Label5.Visible = False
            Label19.Visible = False
            Label6.Visible = True
            Label7.Visible = True
            Label8.Visible = True
            Label9.Visible = False
            Label20.Visible = False

            val_h.Visible = True
            val_b.Visible = True
            val_tw.Visible = True
            val_tf.Visible = False
            val_d.Visible = False

            Label2.Text = "h ="
            Label3.Text = "b = "
            Label4.Text = "t ="

            If ListBox1.Text = "Cornière" Then
                corniere_mini.Visible = True
                U_mini.Visible = False
                H_mini.Visible = False
                rond_mini.Visible = False
                RECcreux_mini.Visible = False
                RECplein_mini.Visible = False
                té_mini.Visible = False
                moisee_mini.Visible = False
            End If
            If ListBox1.Text = "REC creux" Then
                corniere_mini.Visible = False
                U_mini.Visible = False
                H_mini.Visible = False
                rond_mini.Visible = False
                RECcreux_mini.Visible = True
                RECplein_mini.Visible = False
                té_mini.Visible = False
                moisee_mini.Visible = False
            End If

        End If

        ' U, H and Té take a web thickness in val_tw and a flange thickness in val_tf.
        If ListBox1.Text = "U" Or ListBox1.Text = "H" Or ListBox1.Text = "Té" Then

            Label2.Visible = True
            Label3.Visible = True
            Label4.Visible = True
            Label5.Visible = True
            Label19.Visible = False
            Label6.Visible = True
            Label7.Visible = True
            Label8.Visible = True
            Label9.Visible = True
            Label20.Visible = False

            val_h.Visible = True
            val_b.Visible = True
            val_tw.Visible = True
            val_tf.Visible = True
            val_d.Visible = False

            Label2.Text = "h ="
            Label3.Text = "b = "
            Label4.Text = "tw ="
            Label5.Text = "tf ="

            If ListBox1.Text = "U" Then
                corniere_mini.Visible = False
                U_mini.Visible = True
                H_mini.Visible = False
                rond_mini.Visible = False
                RECcreux_mini.Visible = False
                RECplein_mini.Visible = False
                té_mini.Visible = False
                moisee_mini.Visible = False
            End If
            If ListBox1.Text = "H" Then
                corniere_mini.Visible = False
                U_mini.Visible = False
                H_mini.Visible = True
                rond_mini.Visible = False
                RECcreux_mini.Visible = False
                RECplein_mini.Visible = False
                té_mini.Visible = False
                moisee_mini.Visible = False
            End If
            If ListBox1.Text = "Té" Then
                corniere_mini.Visible = False
                U_mini.Visible = False
                H_mini.Visible = False
                rond_mini.Visible = False
                RECcreux_mini.Visible = False
                RECplein_mini.Visible = False
                té_mini.Visible = True
                moisee_mini.Visible = False
            End If

        End If

        ' A solid rectangle needs only h and b.
        If ListBox1.Text = "REC plein" Then

            Label2.Visible = True
            Label3.Visible = True
            Label4.Visible = False
            Label5.Visible = False
            Label19.Visible = False
            Label6.Visible = True
            Label7.Visible = True
            Label8.Visible = False
            Label9.Visible = False
            Label20.Visible = False

            val_h.Visible = True
            val_b.Visible = True
            val_tw.Visible = False
            val_tf.Visible = False
            val_d.Visible = False

            Label2.Text = "h ="
            Label3.Text = "b = "

            corniere_mini.Visible = False
            U_mini.Visible = False
            H_mini.Visible = False
            rond_mini.Visible = False
            RECcreux_mini.Visible = False
            RECplein_mini.Visible = True
            té_mini.Visible = False
            moisee_mini.Visible = False

        End If

        ' Tube creux reuses val_h for the outer diameter D and val_tw for the wall thickness; both
        ' calcul_caracteristiques and enregistrement read them from those boxes.
        If ListBox1.Text = "Tube creux" Then

            Label2.Visible = True
            Label3.Visible = False
            Label4.Visible = True
            Label5.Visible = False
            Label19.Visible = False
            Label6.Visible = True
            Label7.Visible = False
            Label8.Visible = True
            Label9.Visible = False
            Label20.Visible = False

            val_h.Visible = True
            val_b.Visible = False
            val_tw.Visible = True
            val_tf.Visible = False
            val_d.Visible = False

            Label2.Text = "D ="
            Label4.Text = "t = "

            corniere_mini.Visible = False
            U_mini.Visible = False
            H_mini.Visible = False
            rond_mini.Visible = True
            RECcreux_mini.Visible = False
            RECplein_mini.Visible = False
            té_mini.Visible = False
            moisee_mini.Visible = False

        End If

        ' Pièce moisée adds the gap d, entered in val_d with Label19 as its caption.
        If ListBox1.Text = "Pièce moisée" Then

            Label2.Visible = True
            Label3.Visible = True
            Label4.Visible = False
            Label5.Visible = False
            Label19.Visible = True
            Label6.Visible = True
            Label7.Visible = True
            Label8.Visible = False
            Label9.Visible = False
            Label20.Visible = True

            val_h.Visible = True
            val_b.Visible = True
            val_tw.Visible = False
            val_tf.Visible = False
            val_d.Visible = True

            Label2.Text = "h ="
            Label3.Text = "b = "
            Label19.Text = "d = "

            corniere_mini.Visible = False
            U_mini.Visible = False
            H_mini.Visible = False
            rond_mini.Visible = False
            RECcreux_mini.Visible = False
            RECplein_mini.Visible = False
            té_mini.Visible = False
            moisee_mini.Visible = True

        End If

        ' Clearing each dimension box fires its TextChanged handler and so a recalculation on
        ' empty input; the result boxes are cleared afterwards, so whatever that recalculation
        ' wrote does not survive.
        val_h.Text = ""
        val_b.Text = ""
        val_tw.Text = ""
        val_tf.Text = ""
        val_d.Text = ""
        val_ax.Text = ""
        val_it.Text = ""
        val_iy.Text = ""
        val_iz.Text = ""
        val_wfy.Text = ""
        val_wfz.Text = ""
        nom.Text = ""

    End Sub

    'Calcul des caractéristiques géométriques
    Private Sub calcul_caracteristiques()
        ' Any failing statement, such as CDbl on an empty or non-numeric box while the user is
        ' still typing, is skipped and execution continues, so that field keeps its earlier value
        ' and later results may use it. Doubles divided by zero give Infinity or NaN rather than
        ' an error, and that text is shown.
        On Error Resume Next

        'Cornière
        If ListBox1.Text = "Cornière" Then

            ' Cornière only gets a torsion constant here; its other result boxes are left as they
            ' are.
            h = CDbl(val_h.Text) : b = CDbl(val_b.Text)

            t = CDbl(val_tw.Text)

            ' Thin-wall open-section formula t³·(midline length)/3, with the legs' midline length
            ' h + b − t, divided by 10000. Example: h = b = 50, t = 5 gives 125·95/3/10000 ≈ 0.40.
            it = (Math.Pow(t, 3)) * (h + b - t) / 3 / 10000

            val_it.Text = Math.Round(it, 2)

        End If

        'Plein rectangulaire
        If ListBox1.Text = "REC plein" Then

            h = CDbl(val_h.Text) : b = CDbl(val_b.Text)

            ' The area is written unrounded and without the 10000 or 1000 divisor applied to the
            ' other results; h = 100, b = 50 gives 5000.
            ax = b * h
            val_ax.Text = ax

            ' Usual approximate torsion constant of a solid rectangle, h·b³/3·(1 − 0.21·(b/h)·(1 −
            ' b⁴/(12h⁴))), written with a factor 16; the approximation holds with b ≤ h. Example:
            ' h = 100, b = 50 gives 781250·3.6621/10000 ≈ 286.10.
            it = h * (b ^ 3) / 16 / 10000 * (16 / 3 - 3.36 * (b / h) * (1 - (b ^ 4) / (12 * h ^ 4)))
            val_it.Text = Math.Round(it, 2)

            ' Second moments b·h³/12 and h·b³/12 about the two centroidal axes; h = 100, b = 50
            ' gives 416.67 and 104.17.
            iy = (h ^ 3) * b / 12 / 10000
            val_iy.Text = Math.Round(iy, 2)

            iz = (b ^ 3) * h / 12 / 10000
            val_iz.Text = Math.Round(iz, 2)


            wfy = (h ^ 2) * b / 6 / 1000
            val_wfy.Text = Math.Round(wfy, 2)

            wfz = (b ^ 2) * h / 6 / 1000
            val_wfz.Text = Math.Round(wfz, 2)

        End If

        'Tube creux
        If ListBox1.Text = "Tube creux" Then

            Dim rayex, rayin As Double

            diametre = CDbl(val_h.Text) : t = CDbl(val_tw.Text)

            ' D = 100, t = 5 gives radii 50 and 45, so the area is π·475 ≈ 1492.26.
            rayex = diametre / 2 : rayin = rayex - t

            ax = Math.PI * ((rayex ^ 2) - (rayin ^ 2))
            val_ax.Text = Math.Round(ax, 2)

            ' Polar moment π/2·(R⁴ − r⁴), divided by 10000; the example tube gives about 337.62.
            it = ((Math.PI) / 2) * ((rayex ^ 4) - (rayin ^ 4)) / 10000
            val_it.Text = Math.Round(it, 2)

            ' For a circular section each bending moment is half the polar one, and both axes are
            ' equal by symmetry.
            iy = it / 2
            val_iy.Text = Math.Round(iy, 2)

            iz = iy
            val_iz.Text = Math.Round(iz, 2)

            wfy = 10 * iy / rayex
            val_wfy.Text = Math.Round(wfy, 2)

            wfz = wfy
            val_wfz.Text = Math.Round(wfz, 2)

        End If

        'REC creux
        If ListBox1.Text = "REC creux" Then

            h = CDbl(val_h.Text) : b = CDbl(val_b.Text) : t = CDbl(val_tw.Text)

            ax = (h * b) - ((h - (2 * t)) * (b - (2 * t)))
            val_ax.Text = Math.Round(ax, 2)

            ' Bredt formula for a closed thin wall, 4·A²·t/perimeter, with A = (h − t)(b − t) the
            ' area inside the wall midline and perimeter 2(h + b − 2t). Example h = 100, b = 50, t
            ' = 5: 2·5·95²·45²/140/10000 ≈ 130.54.
            it = (2 * t * ((h - t) ^ 2) * ((b - t) ^ 2) / (h + b - (2 * t))) / 10000
            val_it.Text = Math.Round(it, 2)

            ' Outer rectangle minus the hollow of sides h − 2t and b − 2t.
            iy = ((h ^ 3) * b / 12 / 10000) - (((h - (2 * t)) ^ 3) * (b - (2 * t)) / 12 / 10000)
            val_iy.Text = Math.Round(iy, 2)

            iz = ((b ^ 3) * h / 12 / 10000) - (((b - (2 * t)) ^ 3) * (h - (2 * t)) / 12 / 10000)
            val_iz.Text = Math.Round(iz, 2)

            ' Reads back the rounded value just written to val_iy, so the modulus comes from the
            ' two-decimal figure; 20/h is 10 over half the height.
            wfy = CDbl(val_iy.Text) * 20 / h
            val_wfy.Text = Math.Round(wfy, 2)

            wfz = CDbl(val_iz.Text) * 20 / b
            val_wfz.Text = Math.Round(wfz, 2)

        End If

        'Piece moisee
        If ListBox1.Text = "Pièce moisée" Then

            ' Pièce moisée is two equal h × b pieces whose centroids lie d/2 + b/2 either side of
            ' the axis, hence the doubled area and moments below.
            h = CDbl(val_h.Text) : b = CDbl(val_b.Text) : d = CDbl(val_d.Text)

            ax = b * h * 2
            val_ax.Text = ax

            ' Same approximation as REC plein with divisor 8 instead of 16, so twice the torsion
            ' constant of a single piece.
            it = ((h * (b ^ 3)) / 8 / 10000) * (16 / 3 - 3.36 * (b / h) * (1 - (b ^ 4) / (12 * h ^ 4)))
            val_it.Text = Math.Round(it, 2)

            iy = ((h ^ 3) * b / 6 / 10000)
            val_iy.Text = Math.Round(iy, 2)

            ' Each piece's own moment b³h/12, doubled, plus the parallel-axis term for both
            ' pieces. Example h = 100, b = 50, d = 20: 208.33 + 2·5000·35²/10000 = 1433.33.
            iz = (((b ^ 3) * h / 6 / 10000)) + (2 * b * h * ((d / 2 + (b / 2)) ^ 2)) / 10000
            val_iz.Text = Math.Round(iz, 2)

            wfy = CDbl(val_iy.Text) * 20 / h
            val_wfy.Text = Math.Round(wfy, 2)

            ' The outer face lies b + d/2 from the axis; the example gives 1433.33/60·10 ≈ 238.89.
            wfz = CDbl(val_iz.Text) / (b + (d / 2)) * 10
            val_wfz.Text = Math.Round(wfz, 2)

        End If

        ' For U, H and Té only the dimensions are parsed into the fields for enregistrement; no
        ' result box is written here.
        If ListBox1.Text = "U" Or ListBox1.Text = "H" Or ListBox1.Text = "Té" Then

            h = CDbl(val_h.Text) : b = CDbl(val_b.Text) : tw = CDbl(val_tw.Text) : tf = CDbl(val_tf.Text)

        End If
    End Sub

    'Enregistrement profilé dans base
    Private Sub enregistrement()

        'Inscription dans la base des données saisies par l'utilisateur

        Try

            ' The adapter's SELECT covers every column of OMARO, and OleDbCommandBuilder later
            ' derives the INSERT used by Update from it.
            strSql = "SELECT * FROM OMARO ORDER BY PROFILE"
            ObjetConnection = New OleDb.OleDbConnection()

            ObjetConnection.ConnectionString = strConn

            ObjetConnection.Open()

            ObjetCommand = New OleDb.OleDbCommand(strSql)

            ObjetDataAdapter = New OleDb.OleDbDataAdapter(ObjetCommand)

            ObjetCommand.Connection = ObjetConnection

            ' Fill loads the table into ObjetDataset so that NewRow gets the table's columns.
            ObjetDataAdapter.Fill(ObjetDataset, "OMARO")

            ObjetDataTable = ObjetDataset.Tables("OMARO")

            ' NewRow only creates a detached row; nothing reaches the database until Rows.Add and
            ' Update below.
            ObjetDataRow = ObjetDataset.Tables("OMARO").NewRow()

            'Valeur des données : tableau croisé dynamique coloré dans OTUA / Valeurs des colonnes : tableau croisé dynamique coloré dans OTUA + OMARO

            'Nom du profilé
            ObjetDataRow("PROFILE") = nom.Text

            'Valeurs des codes image
            If ListBox1.Text = "Cornière" Then ObjetDataRow("CODE_IMAGE") = 10
            ' Each section type maps to its own image code; these If lines are independent and at
            ' most one of them matches.
            If ListBox1.Text = "Tube creux" Then ObjetDataRow("CODE_IMAGE") = 20
            If ListBox1.Text = "H" Then ObjetDataRow("CODE_IMAGE") = 30
            If ListBox1.Text = "REC creux" Then ObjetDataRow("CODE_IMAGE") = 40
            If ListBox1.Text = "REC plein" Then ObjetDataRow("CODE_IMAGE") = 50
            If ListBox1.Text = "U" Then ObjetDataRow("CODE_IMAGE") = 60
            If ListBox1.Text = "Té" Then ObjetDataRow("CODE_IMAGE") = 80
            If ListBox1.Text = "Pièce moisée" Then ObjetDataRow("CODE_IMAGE") = 90

            'Valeurs dimensions
            ObjetDataRow("DIM_h") = CDbl(val_h.Text)
            ' Tube creux stores its diameter in both DIM_h and DIM_b; the other types store h and
            ' b.
            If ListBox1.Text <> "Tube creux" Then ObjetDataRow("DIM_b") = CDbl(val_b.Text)
            If ListBox1.Text = "Tube creux" Then ObjetDataRow("DIM_b") = CDbl(val_h.Text)
            ' DIM_a holds the single or web thickness from val_tw; solid sections, which have no
            ' thickness box, store 0.
            If ListBox1.Text <> "REC plein" And ListBox1.Text <> "Pièce moisée" Then
                ObjetDataRow("DIM_a") = CDbl(val_tw.Text)
            End If
            If ListBox1.Text = "REC plein" Or ListBox1.Text = "Pièce moisée" Then
                ObjetDataRow("DIM_a") = 0
            End If

            ' DIM_e holds the flange thickness for U, H and Té and 0 for solid sections; for
            ' Cornière, REC creux and Tube creux it repeats the thickness already in DIM_a.
            If ListBox1.Text = "H" Or ListBox1.Text = "Té" Or ListBox1.Text = "U" Then
                ObjetDataRow("DIM_e") = CDbl(val_tf.Text)
            ElseIf ListBox1.Text = "REC plein" Or ListBox1.Text = "Pièce moisée" Then
                ObjetDataRow("DIM_e") = 0
            Else
                ObjetDataRow("DIM_e") = CDbl(val_tw.Text)
            End If
            If ListBox1.Text = "Pièce moisée" Then
                ObjetDataRow("d") = CDbl(val_d.Text)
            Else
                ObjetDataRow("d") = 0
            End If

            'Valeurs de l'aire
            ObjetDataRow("AX") = CDbl(val_ax.Text)
            ' Shear areas use the fields h, b, t, tw and tf as calcul_caracteristiques last parsed
            ' them, not the boxes; a Cornière with b = 50, t = 5 gets AY = 250.
            If ListBox1.Text = "Cornière" Then ObjetDataRow("AY") = b * t
            If ListBox1.Text = "U" Or ListBox1.Text = "H" Then ObjetDataRow("AY") = 2 * b * tf
            If ListBox1.Text = "REC plein" Then ObjetDataRow("AY") = (5 / 6) * h * b
            If ListBox1.Text = "Tube creux" Then ObjetDataRow("AY") = CDbl(val_ax.Text) / 2
            If ListBox1.Text = "REC creux" Then ObjetDataRow("AY") = 2 * b * t
            If ListBox1.Text = "Pièce moisée" Then ObjetDataRow("AY") = (5 / 3) * h * b
            If ListBox1.Text = "Té" Then ObjetDataRow("AY") = b * tf

            If ListBox1.Text = "Cornière" Then ObjetDataRow("AZ") = h * t
            If ListBox1.Text = "U" Or ListBox1.Text = "H" Then ObjetDataRow("AZ") = h * tw
            If ListBox1.Text = "REC plein" Then ObjetDataRow("AZ") = (5 / 6) * h * b
            If ListBox1.Text = "Tube creux" Then ObjetDataRow("AZ") = CDbl(val_ax.Text) / 2
            If ListBox1.Text = "REC creux" Then ObjetDataRow("AZ") = 2 * h * t
            If ListBox1.Text = "Pièce moisée" Then ObjetDataRow("AZ") = (5 / 3) * h * b
            If ListBox1.Text = "Té" Then ObjetDataRow("AZ") = h * tw

            ' WY and WZ reuse the same dimensions with factors specific to each type; Tube creux
            ' takes half its area for AY, AZ, WY and WZ alike.
            If ListBox1.Text = "Cornière" Then ObjetDataRow("WY") = (5 / 6) * b * t
            If ListBox1.Text = "U" Or ListBox1.Text = "H" Then ObjetDataRow("WY") = (5 / 3) * b * tf
            If ListBox1.Text = "REC plein" Then ObjetDataRow("WY") = (2 / 3) * h * b
            If ListBox1.Text = "Tube creux" Then ObjetDataRow("WY") = CDbl(val_ax.Text) / 2
            If ListBox1.Text = "REC creux" Then ObjetDataRow("WY") = (5 / 3) * b * t
            If ListBox1.Text = "Pièce moisée" Then ObjetDataRow("WY") = (4 / 3) * h * b
            If ListBox1.Text = "Té" Then ObjetDataRow("WY") = (5 / 6) * b * tf

            If ListBox1.Text = "Cornière" Then ObjetDataRow("WZ") = (5 / 6) * h * t
            If ListBox1.Text = "U" Or ListBox1.Text = "H" Then ObjetDataRow("WZ") = (5 / 6) * h * tw
            If ListBox1.Text = "REC plein" Then ObjetDataRow("WZ") = (2 / 3) * h * b
            If ListBox1.Text = "Tube creux" Then ObjetDataRow("WZ") = CDbl(val_ax.Text) / 2
            If ListBox1.Text = "REC creux" Then ObjetDataRow("WZ") = (5 / 3) * h * t
            If ListBox1.Text = "Pièce moisée" Then ObjetDataRow("WZ") = (4 / 3) * h * b
            If ListBox1.Text = "Té" Then ObjetDataRow("WZ") = (5 / 6) * h * tw

            'Valeurs du moment d'inertie
            ObjetDataRow("J") = CDbl(val_it.Text)
            ObjetDataRow("IY") = CDbl(val_iy.Text)
            ObjetDataRow("IZ") = CDbl(val_iz.Text)

            'Valeurs du module de torsion
            If ListBox1.Text = "Cornière" Then ObjetDataRow("WT") = 10 * CDbl(val_it.Text) / t
            ' Open sections divide the torsion constant by their thickest plate, times 10 as in
            ' the modulus formulas of calcul_caracteristiques.
            If ListBox1.Text = "U" Or ListBox1.Text = "H" Or ListBox1.Text = "Té" Then ObjetDataRow("WT") = 10 * CDbl(val_it.Text) / (Math.Max(tw, tf))
            ' Solid rectangle: h·b²/3 divided by a polynomial in b/h; h = 100, b = 50 gives
            ' 83.33/1.358 ≈ 61.37. Pièce moisée below doubles the numerator for its two pieces.
            If ListBox1.Text = "REC plein" Then ObjetDataRow("WT") = (h * (b ^ 2) / 3 / 1000) / (1 + 0.6095 * (b / h) + 0.8865 * (b / h) ^ 2 - 1.8023 * (b / h) ^ 3 + 0.91 * (b / h) ^ 4)
            If ListBox1.Text = "Tube creux" Then ObjetDataRow("WT") = 10 * CDbl(val_it.Text) / (diametre / 2)
            ' Closed-section modulus 2·A·t with A = (h − t)(b − t); h = 100, b = 50, t = 5 gives
            ' 2·5·95·45/1000 = 42.75.
            If ListBox1.Text = "REC creux" Then ObjetDataRow("WT") = 2 * t * (h - t) * (b - t) / 1000
            If ListBox1.Text = "Pièce moisée" Then ObjetDataRow("WT") = (2 * h * (b ^ 2) / 3 / 1000) / (1 + 0.6095 * (b / h) + 0.8865 * (b / h) ^ 2 - 1.8023 * (b / h) ^ 3 + 0.91 * (b / h) ^ 4)

            'Valeurs module de flexion

            ObjetDataRow("WFY") = CDbl(val_wfy.Text)
            ObjetDataRow("WFZ") = CDbl(val_wfz.Text)

            ' Adding the row marks it as new, so Update below issues an INSERT for it alone.
            ObjetDataset.Tables("OMARO").Rows.Add(ObjetDataRow)


            ' The command builder must exist before Update runs, since it supplies the adapter's
            ' INSERT.
            ObjetCommandBuilder = New OleDb.OleDbCommandBuilder(ObjetDataAdapter)
            ObjetDataAdapter.Update(ObjetDataset, "OMARO")
            ' Clearing and refilling replaces the rows in memory with the table as stored after
            ' the insert.
            ObjetDataset.Clear()

            ObjetDataAdapter.Fill(ObjetDataset, "OMARO")
            ObjetDataTable = ObjetDataset.Tables("OMARO")

            ObjetConnection.Close()

            MsgBox("Nouveau profilé intégré à la base.")

            ' Makes the new name selectable in the Profilé list of Données_définition without
            ' reloading that list.
            Données_définition.Profilé.Items.Add(nom.Text)
            ' The catalogue's list positions are row numbers for Modifier and Supprimer.
            Catalogue_Profilé.recharge_listbox()

        Catch
            ' Any exception in the block lands here, including CDbl on an empty box; if it comes
            ' before Update, no row is written.
            ObjetConnection.Close()
            MsgBox("Opération avortée car les champs ne sont pas remplis correctement.")
        End Try

        ' Runs after both success and failure, so either way the user returns to
        ' Catalogue_Profilé.
        Me.Close()
        Catalogue_Profilé.Show()

    End Sub

    'Calcul caractéristiques
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles val_h.TextChanged
        ' The computed properties follow the input live: each change in val_h reruns the whole
        ' calculation, and the handlers for val_b, val_tw, val_tf and val_d below do the same.
        calcul_caracteristiques()
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles val_b.TextChanged
        calcul_caracteristiques()
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles val_tw.TextChanged
        calcul_caracteristiques()
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles val_tf.TextChanged
        calcul_caracteristiques()
    End Sub

    Private Sub TextBox11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles val_d.TextChanged
        calcul_caracteristiques()
    End Sub

    ''' <summary>
    ''' Saving reads the result boxes, so it relies on the recalculation triggered by the last edit.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        enregistrement()
    End Sub

    Private Sub Bouton_fermer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bouton_fermer.Click
        Me.Close()
    End Sub

End Class
