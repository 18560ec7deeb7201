' Builds the colored triangle and line lists that a Direct3D device draws for a structural model:
' bar cross-sections, base plates with anchors, load arrows and moment arcs, cubes, spheres and
' the global axes. Most shape routines set the shared corners point1 to point4 and then call
' dessin_plaque. That call emits two triangles, tints selected bars and, while picking is on,
' tests the quad against the mouse ray. Every vertex passes through Dessin_triangle or
' Dessin_barre, which swap Y and Z, into Triangle_Array or Line_Array, and TriangleArray_Draw and
' LineArray_Draw copy those lists to arrays and draw them. The Build flags together with
' Graphique.Need_Update decide whether later adds rebuild the lists or are ignored, and
' Graphique_Array_Init must run first so that the lists exist.
Imports Microsoft.DirectX
Imports Microsoft.DirectX.Direct3D
Partial Module Structures3D

    ''' <summary>
    ''' Corners of the current quad, shared by every routine that calls dessin_plaque. point1-point2
    ''' and point3-point4 are opposite edges and point1-point4 is a diagonal, so a caller must set
    ''' all four before each call, or knowingly keep some from the previous quad.
    ''' </summary>
    Private point1, point2, point3, point4 As Vector3
    ''' <summary>
    ''' Output of calcul_repere_local: a unit vector perpendicular to the axis it was given.
    ''' Dessin_cylindre, dessin_cone and Repere_Tube read it right after each call. dessin_3d
    ''' declares locals with the same names, which hide these fields there.
    ''' </summary>
    Private vx, vy, vz As Single
    ''' <summary>
    ''' Triangle vertices gathered between draws, three per triangle, already in Direct3D axis
    ''' order.
    ''' </summary>
    Private Triangle_Array As List(Of CustomVertex.PositionColored)
    ''' <summary>
    ''' Array copy of Triangle_Array handed to DrawUserPrimitives; it has one extra trailing element
    ''' because ReDim takes an upper bound.
    ''' </summary>
    Private Triangle_Vertices() As CustomVertex.PositionColored
    ''' <summary>
    ''' True once TriangleArray_Draw has copied the list. While it stays True, new triangles are
    ''' dropped unless Graphique.Need_Update asks for a rebuild.
    ''' </summary>
    Private Triangle_Array_Build As Boolean
    ''' <summary>
    ''' Line vertices, two per segment, in Direct3D axis order; each vertex kept here also widens
    ''' BoundingCube.
    ''' </summary>
    Private Line_Array As List(Of CustomVertex.PositionColored)
    Private Line_Vertices() As CustomVertex.PositionColored
    ''' <summary>
    ''' Plays the same role for lines as Triangle_Array_Build does for triangles.
    ''' </summary>
    Private Line_Array_Build As Boolean
    ''' <summary>
    ''' Scratch list for the global axes. Dessin_Repere_Global fills, draws and empties it in one
    ''' call, so nothing in it survives between calls.
    ''' </summary>
    Private Triangle_Repere As List(Of CustomVertex.PositionColored)
    Private Vertices_Repere() As CustomVertex.PositionColored

    ''' <summary>
    ''' Label entries; Efface_Rendu3D empties this list and resets Ecriture_Array_Build with it.
    ''' </summary>
    Friend Ecriture_Array As List(Of struct_Ecriture)
    Public Ecriture_Array_Build As Boolean ' Si le Buffer texte doit être mis à jour.
    Friend myText As struct_Ecriture

    ''' <summary>
    ''' Degrees to radians (π/180). For example, 10 * i * RAD with i = 9 gives about 1.5708, a
    ''' quarter turn.
    ''' </summary>
    Public Const RAD As Single = 0.017453292F
    ''' <summary>
    ''' Hits found by dessin_plaque during picking, each holding the ray distance and the bar
    ''' Numero. The structure's CompareTo orders by Distance, so sorting this list puts the nearest
    ''' hit first.
    ''' </summary>
    Friend Selection_Picking_Barre As List(Of struct_List_Selection)
    ''' <summary>
    ''' Bars toggled by AddTo_Selection_Barre, matched on Numero; dessin_plaque tints their faces.
    ''' </summary>
    Friend SelectionMultiple_Barre As List(Of struct_List_Selection)
    ''' <summary>
    ''' Nodes kept in click order; Lier_Selection joins consecutive entries with new bars.
    ''' </summary>
    Friend SelectionMultiple_Noeud As List(Of struct_List_Selection)
    ''' <summary>
    ''' Extent grown by LineArray_Add_ArrayPoint from every line vertex it keeps, in Direct3D axis
    ''' order.
    ''' </summary>
    Friend BoundingCube As struct_BoundingCube
    ''' <summary>
    ''' Three-element scratch buffer reused by Dessin_triangle. AddRange copies the structure values
    ''' into the list, so reusing the buffer leaves triangles already added unchanged.
    ''' </summary>
    Private myTriangle(2) As CustomVertex.PositionColored
    ''' <summary>
    ''' Two-element scratch buffer, reused the same way by both Dessin_barre overloads.
    ''' </summary>
    Private myLine(1) As CustomVertex.PositionColored

    Friend Class struct_Ecriture
        Implements System.IComparable
        Public Texte As String
        Public Position3D As Vector3
        Public Position2D As Vector3
        Public transform As Matrix
        Public Couleur As Drawing.Color
        Public WriteType As Graphique.eEcritureType
        Public Cadre As Drawing.Rectangle
        ''' <summary>
        ''' Orders labels by WriteType first and then, within one type, by Position2D.Z ascending.
        ''' For example, two labels of the same type with Z 0.2 and 0.7 sort in that order. Equal
        ''' type and equal Z fall past every branch and return 0, the function's default.
        ''' </summary>
        Public Function CompareTo(ByVal obj As Object) As Integer Implements System.IComparable.CompareTo
            Dim compareStruct As struct_Ecriture
            compareStruct = CType(obj, struct_Ecriture)
            ' Sort by CompareTo.
            If Me.WriteType < compareStruct.WriteType Then
                Return -1
            ElseIf Me.WriteType = compareStruct.WriteType AndAlso Me.Position2D.Z < compareStruct.Position2D.Z Then
                Return -1
            ElseIf Me.WriteType <> compareStruct.WriteType OrElse Me.Position2D.Z > compareStruct.Position2D.Z Then
                Return 1
            End If
        End Function
    End Class

    Friend Structure struct_List_Selection
        Implements System.IComparable
        Dim Distance As Single
        Dim Index As Integer
        ''' <summary>
        ''' Compares Distance only, so two entries at the same distance tie whatever their Index.
        ''' </summary>
        Public Function CompareTo(ByVal obj As Object) As Integer Implements System.IComparable.CompareTo
            Dim compareStruct As struct_List_Selection
            compareStruct = CType(obj, struct_List_Selection)
            ' Sort by CompareTo.
            Return Me.Distance.CompareTo(compareStruct.Distance)
        End Function
    End Structure

    ''' <summary>
    ''' Axis-aligned box grown one point at a time by Analyse. Radius is recomputed on every point
    ''' as half the box diagonal.
    ''' </summary>
    Friend Structure struct_BoundingCube
        Dim Min As Vector3
        Dim Max As Vector3
        Public ReadOnly Property Center() As Vector3
            Get
                Return (Max + Min) * 0.5F
            End Get
        End Property
        Public ReadOnly Property Width() As Single
            Get
                Return Max.X - Min.X
            End Get
        End Property
        Public ReadOnly Property Height() As Single
            Get
                Return Max.Y - Min.Y
            End Get
        End Property
        Public ReadOnly Property Depth() As Single
            Get
                Return (Max.Z - Min.Z)
            End Get
        End Property
        Private mRadius As Single
        Public ReadOnly Property Radius() As Single
            Get
                Return mRadius
            End Get
        End Property
        Public Sub Analyse(ByVal Point As Vector3)
            If (Point.X < Min.X) Then Min.X = Point.X
            If (Point.Y < Min.Y) Then Min.Y = Point.Y
            If (Point.Z < Min.Z) Then Min.Z = Point.Z
            If (Point.X > Max.X) Then Max.X = Point.X
            If (Point.Y > Max.Y) Then Max.Y = Point.Y
            If (Point.Z > Max.Z) Then Max.Z = Point.Z
            ' Example: with Min (0, 0, 0) and Max (3, 4, 0) the diagonal is 5, so Radius is 2.5.
            mRadius = CSng(System.Math.Sqrt((Max.X - Min.X) * (Max.X - Min.X) + (Max.Y - Min.Y) * (Max.Y - Min.Y) + (Max.Z - Min.Z) * (Max.Z - Min.Z)) / 2)
        End Sub
        ''' <summary>
        ''' Both Clear and the default value put Min and Max at the origin, so the box always
        ''' contains (0, 0, 0). For example, after Clear, analysing only (3, 4, 0) gives Min (0, 0,
        ''' 0).
        ''' </summary>
        Public Sub Clear()
            Min = New Vector3
            Max = New Vector3
            mRadius = 0
        End Sub
    End Structure
    ''' <summary>
    ''' Draws one bar as plates whose shape follows code_image. The width direction is the bar's v
    ''' axis and the height direction its w axis, with largeur = dim_b and hauteur = dim_h, offset
    ''' by half on each side of the node-to-node line. The tested codes are distinct, so at most one
    ''' shape is drawn, and a code not listed draws nothing. Every plate passes indice, so picking
    ''' and the selection tint apply to this bar.
    ''' </summary>
    Public Sub dessin_3d(ByVal indice As Integer)

        ' Runs before noeud1 and noeud2 are read below; the end coordinates come from those two
        ' indices as this call leaves them.
        Solveur.récupération_noeuds_barre(indice)

        Dim hauteur As Single
        hauteur = données_barres(indice).dim_h
        Dim largeur As Single
        largeur = données_barres(indice).dim_b
        Dim x1, y1, z1 As Single
        Dim x2, y2, z2 As Single
        ' These locals hide the module fields vx, vy and vz, so this routine neither reads nor
        ' changes the results of calcul_repere_local.
        Dim ux, uy, uz, vx, vy, vz As Single
        ux = données_barres(indice).v.X
        uy = données_barres(indice).v.Y
        uz = données_barres(indice).v.Z
        vx = données_barres(indice).w.X
        vy = données_barres(indice).w.Y
        vz = données_barres(indice).w.Z
        x1 = données_noeuds(noeud1).CoordX
        y1 = données_noeuds(noeud1).CoordY
        z1 = données_noeuds(noeud1).CoordZ
        x2 = données_noeuds(noeud2).CoordX
        y2 = données_noeuds(noeud2).CoordY
        z2 = données_noeuds(noeud2).CoordZ

        ' Code 10 draws two plates that meet along the edge at v = -b/2, w = -h/2, forming an L.
        ' The first lies at w = -h/2 and spans v from -b/2 to +b/2. The second keeps point1 and
        ' point3 from the first and moves point2 and point4 to w = +h/2, so it stands at v = -b/2.
        If données_barres(indice).code_image = 10 Then
            point1.X = x1 - ux * largeur / 2 - vx * hauteur / 2
            point1.Y = y1 - uy * largeur / 2 - vy * hauteur / 2
            point1.Z = z1 - uz * largeur / 2 - vz * hauteur / 2
            point2.X = x1 + ux * largeur / 2 - vx * hauteur / 2
            point2.Y = y1 + uy * largeur / 2 - vy * hauteur / 2
            point2.Z = z1 + uz * largeur / 2 - vz * hauteur / 2
            point3.X = x2 - ux * largeur / 2 - vx * hauteur / 2
            point3.Y = y2 - uy * largeur / 2 - vy * hauteur / 2
            point3.Z = z2 - uz * largeur / 2 - vz * hauteur / 2
            point4.X = x2 + ux * largeur / 2 - vx * hauteur / 2
            point4.Y = y2 + uy * largeur / 2 - vy * hauteur / 2
            point4.Z = z2 + uz * largeur / 2 - vz * hauteur / 2
            dessin_plaque(couleur_corniere1.ToArgb, True, indice)

            point2.X = x1 - ux * largeur / 2 + vx * hauteur / 2
            point2.Y = y1 - uy * largeur / 2 + vy * hauteur / 2
            point2.Z = z1 - uz * largeur / 2 + vz * hauteur / 2
            point4.X = x2 - ux * largeur / 2 + vx * hauteur / 2
            point4.Y = y2 - uy * largeur / 2 + vy * hauteur / 2
            point4.Z = z2 - uz * largeur / 2 + vz * hauteur / 2
            dessin_plaque(couleur_corniere2.ToArgb, True, indice)
        End If

        ' Code 20 draws a cylinder of diameter dim_h along the node line; dim_b is not used.
        If données_barres(indice).code_image = 20 Then Dessin_cylindre(x1, y1, z1, x2, y2, z2, hauteur, couleur_rond.ToArgb, indice)

        If données_barres(indice).code_image = 30 Then
            point1.X = x1 - vx * hauteur / 2
            point1.Y = y1 - vy * hauteur / 2
            point1.Z = z1 - vz * hauteur / 2
            point2.X = x1 + vx * hauteur / 2
            point2.Y = y1 + vy * hauteur / 2
            point2.Z = z1 + vz * hauteur / 2

            point3.X = x2 - vx * hauteur / 2
            point3.Y = y2 - vy * hauteur / 2
            point3.Z = z2 - vz * hauteur / 2
            point4.X = x2 + vx * hauteur / 2
            point4.Y = y2 + vy * hauteur / 2
            point4.Z = z2 + vz * hauteur / 2
            dessin_plaque(couleur_H1.ToArgb, True, indice)

            point1.X = x1 - vx * hauteur / 2 - largeur / 2 * ux
            point1.Y = y1 - vy * hauteur / 2 - largeur / 2 * uy
            point1.Z = z1 - vz * hauteur / 2 - largeur / 2 * uz
            point2.X = x1 - vx * hauteur / 2 + largeur / 2 * ux
            point2.Y = y1 - vy * hauteur / 2 + largeur / 2 * uy
            point2.Z = z1 - vz * hauteur / 2 + largeur / 2 * uz

            point3.X = x2 - vx * hauteur / 2 - largeur / 2 * ux
            point3.Y = y2 - vy * hauteur / 2 - largeur / 2 * uy
            point3.Z = z2 - vz * hauteur / 2 - largeur / 2 * uz
            point4.X = x2 - vx * hauteur / 2 + largeur / 2 * ux
            point4.Y = y2 - vy * hauteur / 2 + largeur / 2 * uy
            point4.Z = z2 - vz * hauteur / 2 + largeur / 2 * uz
            dessin_plaque(couleur_H2.ToArgb, True, indice)

            point1.X = x1 + vx * hauteur / 2 - largeur / 2 * ux
            point1.Y = y1 + vy * hauteur / 2 - largeur / 2 * uy
            point1.Z = z1 + vz * hauteur / 2 - largeur / 2 * uz
            point2.X = x1 + vx * hauteur / 2 + largeur / 2 * ux
            point2.Y = y1 + vy * hauteur / 2 + largeur / 2 * uy
            point2.Z = z1 + vz * hauteur / 2 + largeur / 2 * uz

            point3.X = x2 + vx * hauteur / 2 - largeur / 2 * ux
            point3.Y = y2 + vy * hauteur / 2 - largeur / 2 * uy
            point3.Z = z2 + vz * hauteur / 2 - largeur / 2 * uz
            point4.X = x2 + vx * hauteur / 2 + largeur / 2 * ux
            point4.Y = y2 + vy * hauteur / 2 + largeur / 2 * uy
            point4.Z = z2 + vz * hauteur / 2 + largeur / 2 * uz
            dessin_plaque(couleur_H2.ToArgb, True, indice)
        End If

        ' Codes 40 and 50 draw a closed box of four faces. The faces at w = -h/2 and w = +h/2 use
        ' couleur_rec1, and the faces at v = ±b/2 use couleur_rec2.
        If données_barres(indice).code_image = 40 Or données_barres(indice).code_image = 50 Then
            point1.X = x1 - ux * largeur / 2 - vx * hauteur / 2
            point1.Y = y1 - uy * largeur / 2 - vy * hauteur / 2
            point1.Z = z1 - uz * largeur / 2 - vz * hauteur / 2
            point2.X = x1 + ux * largeur / 2 - vx * hauteur / 2
            point2.Y = y1 + uy * largeur / 2 - vy * hauteur / 2
            point2.Z = z1 + uz * largeur / 2 - vz * hauteur / 2
            point3.X = x2 - ux * largeur / 2 - vx * hauteur / 2
            point3.Y = y2 - uy * largeur / 2 - vy * hauteur / 2
            point3.Z = z2 - uz * largeur / 2 - vz * hauteur / 2
            point4.X = x2 + ux * largeur / 2 - vx * hauteur / 2
            point4.Y = y2 + uy * largeur / 2 - vy * hauteur / 2
            point4.Z = z2 + uz * largeur / 2 - vz * hauteur / 2
            dessin_plaque(couleur_rec1.ToArgb, True, indice)

            point1.X = x1 - ux * largeur / 2 + vx * hauteur / 2
            point1.Y = y1 - uy * largeur / 2 + vy * hauteur / 2
            point1.Z = z1 - uz * largeur / 2 + vz * hauteur / 2
            point2.X = x1 + ux * largeur / 2 + vx * hauteur / 2
            point2.Y = y1 + uy * largeur / 2 + vy * hauteur / 2
            point2.Z = z1 + uz * largeur / 2 + vz * hauteur / 2
            point3.X = x2 - ux * largeur / 2 + vx * hauteur / 2
            point3.Y = y2 - uy * largeur / 2 + vy * hauteur / 2
            point3.Z = z2 - uz * largeur / 2 + vz * hauteur / 2
            point4.X = x2 + ux * largeur / 2 + vx * hauteur / 2
            point4.Y = y2 + uy * largeur / 2 + vy * hauteur / 2
            point4.Z = z2 + uz * largeur / 2 + vz * hauteur / 2
            dessin_plaque(couleur_rec1.ToArgb, True, indice)

            point1.X = x1 - ux * largeur / 2 - vx * hauteur / 2
            point1.Y = y1 - uy * largeur / 2 - vy * hauteur / 2
            point1.Z = z1 - uz * largeur / 2 - vz * hauteur / 2
            point2.X = x1 - ux * largeur / 2 + vx * hauteur / 2
            point2.Y = y1 - uy * largeur / 2 + vy * hauteur / 2
            point2.Z = z1 - uz * largeur / 2 + vz * hauteur / 2
            point3.X = x2 - ux * largeur / 2 - vx * hauteur / 2
            point3.Y = y2 - uy * largeur / 2 - vy * hauteur / 2
            point3.Z = z2 - uz * largeur / 2 - vz * hauteur / 2
            point4.X = x2 - ux * largeur / 2 + vx * hauteur / 2
            point4.Y = y2 - uy * largeur / 2 + vy * hauteur / 2
            point4.Z = z2 - uz * largeur / 2 + vz * hauteur / 2
            dessin_plaque(couleur_rec2.ToArgb, True, indice)

            point1.X = x1 + ux * largeur / 2 - vx * hauteur / 2
            point1.Y = y1 + uy * largeur / 2 - vy * hauteur / 2
            point1.Z = z1 + uz * largeur / 2 - vz * hauteur / 2
            point2.X = x1 + ux * largeur / 2 + vx * hauteur / 2
            point2.Y = y1 + uy * largeur / 2 + vy * hauteur / 2
            point2.Z = z1 + uz * largeur / 2 + vz * hauteur / 2
            point3.X = x2 + ux * largeur / 2 - vx * hauteur / 2
            point3.Y = y2 + uy * largeur / 2 - vy * hauteur / 2
            point3.Z = z2 + uz * largeur / 2 - vz * hauteur / 2
            point4.X = x2 + ux * largeur / 2 + vx * hauteur / 2
            point4.Y = y2 + uy * largeur / 2 + vy * hauteur / 2
            point4.Z = z2 + uz * largeur / 2 + vz * hauteur / 2
            dessin_plaque(couleur_rec2.ToArgb, True, indice)

            ' Code 50 also gets end caps: one b by h rectangle at node1 and one at node2, closing
            ' the box at both ends.
            If données_barres(indice).code_image = 50 Then
                point1.X = x1 + ux * largeur / 2 - vx * hauteur / 2
                point1.Y = y1 + uy * largeur / 2 - vy * hauteur / 2
                point1.Z = z1 + uz * largeur / 2 - vz * hauteur / 2
                point2.X = x1 + ux * largeur / 2 + vx * hauteur / 2
                point2.Y = y1 + uy * largeur / 2 + vy * hauteur / 2
                point2.Z = z1 + uz * largeur / 2 + vz * hauteur / 2
                point3.X = x1 - ux * largeur / 2 - vx * hauteur / 2
                point3.Y = y1 - uy * largeur / 2 - vy * hauteur / 2
                point3.Z = z1 - uz * largeur / 2 - vz * hauteur / 2
                point4.X = x1 - ux * largeur / 2 + vx * hauteur / 2
                point4.Y = y1 - uy * largeur / 2 + vy * hauteur / 2
                point4.Z = z1 - uz * largeur / 2 + vz * hauteur / 2
                dessin_plaque(couleur_rec2.ToArgb, True, indice)

                point1.X = x2 + ux * largeur / 2 - vx * hauteur / 2
                point1.Y = y2 + uy * largeur / 2 - vy * hauteur / 2
                point1.Z = z2 + uz * largeur / 2 - vz * hauteur / 2
                point2.X = x2 + ux * largeur / 2 + vx * hauteur / 2
                point2.Y = y2 + uy * largeur / 2 + vy * hauteur / 2
                point2.Z = z2 + uz * largeur / 2 + vz * hauteur / 2
                point3.X = x2 - ux * largeur / 2 - vx * hauteur / 2
                point3.Y = y2 - uy * largeur / 2 - vy * hauteur / 2
                point3.Z = z2 - uz * largeur / 2 - vz * hauteur / 2
                point4.X = x2 - ux * largeur / 2 + vx * hauteur / 2
                point4.Y = y2 - uy * largeur / 2 + vy * hauteur / 2
                point4.Z = z2 - uz * largeur / 2 + vz * hauteur / 2
                dessin_plaque(couleur_rec2.ToArgb, True, indice)
            End If
        End If

        ' Code 60 draws a plate at v = -b/2 over the full height, then two plates across v at w =
        ' -h/2 and w = +h/2. The second plate reuses point1 and point3 from the first, so the
        ' shape opens toward +v.
        If données_barres(indice).code_image = 60 Then
            point1.X = x1 - vx * hauteur / 2 - ux * largeur / 2
            point1.Y = y1 - vy * hauteur / 2 - uy * largeur / 2
            point1.Z = z1 - vz * hauteur / 2 - uz * largeur / 2
            point2.X = x1 + vx * hauteur / 2 - ux * largeur / 2
            point2.Y = y1 + vy * hauteur / 2 - uy * largeur / 2
            point2.Z = z1 + vz * hauteur / 2 - uz * largeur / 2
            point3.X = x2 - vx * hauteur / 2 - ux * largeur / 2
            point3.Y = y2 - vy * hauteur / 2 - uy * largeur / 2
            point3.Z = z2 - vz * hauteur / 2 - uz * largeur / 2
            point4.X = x2 + vx * hauteur / 2 - ux * largeur / 2
            point4.Y = y2 + vy * hauteur / 2 - uy * largeur / 2
            point4.Z = z2 + vz * hauteur / 2 - uz * largeur / 2
            dessin_plaque(couleur_u1.ToArgb, True, indice)

            point2.X = x1 - vx * hauteur / 2 + ux * largeur / 2
            point2.Y = y1 - vy * hauteur / 2 + uy * largeur / 2
            point2.Z = z1 - vz * hauteur / 2 + uz * largeur / 2
            point4.X = x2 - vx * hauteur / 2 + ux * largeur / 2
            point4.Y = y2 - vy * hauteur / 2 + uy * largeur / 2
            point4.Z = z2 - vz * hauteur / 2 + uz * largeur / 2
            dessin_plaque(couleur_u2.ToArgb, True, indice)

            point1.X = x1 + vx * hauteur / 2 - ux * largeur / 2
            point1.Y = y1 + vy * hauteur / 2 - uy * largeur / 2
            point1.Z = z1 + vz * hauteur / 2 - uz * largeur / 2
            point2.X = x1 + vx * hauteur / 2 + ux * largeur / 2
            point2.Y = y1 + vy * hauteur / 2 + uy * largeur / 2
            point2.Z = z1 + vz * hauteur / 2 + uz * largeur / 2
            point3.X = x2 + vx * hauteur / 2 - ux * largeur / 2
            point3.Y = y2 + vy * hauteur / 2 - uy * largeur / 2
            point3.Z = z2 + vz * hauteur / 2 - uz * largeur / 2
            point4.X = x2 + vx * hauteur / 2 + ux * largeur / 2
            point4.Y = y2 + vy * hauteur / 2 + uy * largeur / 2
            point4.Z = z2 + vz * hauteur / 2 + uz * largeur / 2
            dessin_plaque(couleur_u2.ToArgb, True, indice)
        End If

        ' Code 70 draws a red cylinder of fixed diameter 10 along the node line, whatever dim_b
        ' and dim_h are.
        If données_barres(indice).code_image = 70 Then
            Dessin_cylindre(x1, y1, z1, x2, y2, z2, 10, System.Drawing.Color.Red.ToArgb, indice)
        End If

        ' Code 80 draws the central plate of code 30 plus only the plate at w = +h/2, forming a T.
        If données_barres(indice).code_image = 80 Then
            point1.X = x1 - vx * hauteur / 2
            point1.Y = y1 - vy * hauteur / 2
            point1.Z = z1 - vz * hauteur / 2
            point2.X = x1 + vx * hauteur / 2
            point2.Y = y1 + vy * hauteur / 2
            point2.Z = z1 + vz * hauteur / 2
            point3.X = x2 - vx * hauteur / 2
            point3.Y = y2 - vy * hauteur / 2
            point3.Z = z2 - vz * hauteur / 2
            point4.X = x2 + vx * hauteur / 2
            point4.Y = y2 + vy * hauteur / 2
            point4.Z = z2 + vz * hauteur / 2
            dessin_plaque(couleur_demih1.ToArgb, True, indice)

            point1.X = x1 + vx * hauteur / 2 - largeur / 2 * ux
            point1.Y = y1 + vy * hauteur / 2 - largeur / 2 * uy
            point1.Z = z1 + vz * hauteur / 2 - largeur / 2 * uz
            point2.X = x1 + vx * hauteur / 2 + largeur / 2 * ux
            point2.Y = y1 + vy * hauteur / 2 + largeur / 2 * uy
            point2.Z = z1 + vz * hauteur / 2 + largeur / 2 * uz
            point3.X = x2 + vx * hauteur / 2 - largeur / 2 * ux
            point3.Y = y2 + vy * hauteur / 2 - largeur / 2 * uy
            point3.Z = z2 + vz * hauteur / 2 - largeur / 2 * uz
            point4.X = x2 + vx * hauteur / 2 + largeur / 2 * ux
            point4.Y = y2 + vy * hauteur / 2 + largeur / 2 * uy
            point4.Z = z2 + vz * hauteur / 2 + largeur / 2 * uz
            dessin_plaque(couleur_demih2.ToArgb, True, indice)
        End If

        ' Code 90 draws two closed boxes of width b and height h, one spanning v from -b - d/2 to
        ' -d/2 and the other from d/2 to b + d/2, leaving a gap of d around the node line. For
        ' example, b = 50 and d = 20 give boxes from -60 to -10 and from 10 to 60. Each box gets
        ' its faces at w = ±h/2, its two side faces and an end cap at each node.
        If données_barres(indice).code_image = 90 Then ' Cas de la grue    

            Dim d As Single
            d = données_barres(indice).d

            point1.X = x1 + ux * (-largeur - d / 2) - vx * hauteur / 2
            point1.Y = y1 + uy * (-largeur - d / 2) - vy * hauteur / 2
            point1.Z = z1 + uz * (-largeur - d / 2) - vz * hauteur / 2
            point2.X = x1 + ux * (-d / 2) - vx * hauteur / 2
            point2.Y = y1 + uy * (-d / 2) - vy * hauteur / 2
            point2.Z = z1 + uz * (-d / 2) - vz * hauteur / 2
            point3.X = x2 + ux * (-largeur - d / 2) - vx * hauteur / 2
            point3.Y = y2 + uy * (-largeur - d / 2) - vy * hauteur / 2
            point3.Z = z2 + uz * (-largeur - d / 2) - vz * hauteur / 2
            point4.X = x2 + ux * (-d / 2) - vx * hauteur / 2
            point4.Y = y2 + uy * (-d / 2) - vy * hauteur / 2
            point4.Z = z2 + uz * (-d / 2) - vz * hauteur / 2
            dessin_plaque(couleur_rec1.ToArgb, True, indice)

            point1.X = x1 + ux * (-largeur - d / 2) + vx * hauteur / 2
            point1.Y = y1 + uy * (-largeur - d / 2) + vy * hauteur / 2
            point1.Z = z1 + uz * (-largeur - d / 2) + vz * hauteur / 2
            point2.X = x1 + ux * (-d / 2) + vx * hauteur / 2
            point2.Y = y1 + uy * (-d / 2) + vy * hauteur / 2
            point2.Z = z1 + uz * (-d / 2) + vz * hauteur / 2
            point3.X = x2 + ux * (-largeur - d / 2) + vx * hauteur / 2
            point3.Y = y2 + uy * (-largeur - d / 2) + vy * hauteur / 2
            point3.Z = z2 + uz * (-largeur - d / 2) + vz * hauteur / 2
            point4.X = x2 + ux * (-d / 2) + vx * hauteur / 2
            point4.Y = y2 + uy * (-d / 2) + vy * hauteur / 2
            point4.Z = z2 + uz * (-d / 2) + vz * hauteur / 2
            dessin_plaque(couleur_rec1.ToArgb, True, indice)

            point1.X = x1 + ux * (-largeur - d / 2) - vx * hauteur / 2
            point1.Y = y1 + uy * (-largeur - d / 2) - vy * hauteur / 2
            point1.Z = z1 + uz * (-largeur - d / 2) - vz * hauteur / 2
            point2.X = x1 + ux * (-largeur - d / 2) + vx * hauteur / 2
            point2.Y = y1 + uy * (-largeur - d / 2) + vy * hauteur / 2
            point2.Z = z1 + uz * (-largeur - d / 2) + vz * hauteur / 2
            point3.X = x2 + ux * (-largeur - d / 2) - vx * hauteur / 2
            point3.Y = y2 + uy * (-largeur - d / 2) - vy * hauteur / 2
            point3.Z = z2 + uz * (-largeur - d / 2) - vz * hauteur / 2
            point4.X = x2 + ux * (-largeur - d / 2) + vx * hauteur / 2
            point4.Y = y2 + uy * (-largeur - d / 2) + vy * hauteur / 2
            point4.Z = z2 + uz * (-largeur - d / 2) + vz * hauteur / 2
            dessin_plaque(couleur_rec2.ToArgb, True, indice)

            point1.X = x1 + ux * (-d / 2) - vx * hauteur / 2
            point1.Y = y1 + uy * (-d / 2) - vy * hauteur / 2
            point1.Z = z1 + uz * (-d / 2) - vz * hauteur / 2
            point2.X = x1 + ux * (-d / 2) + vx * hauteur / 2
            point2.Y = y1 + uy * (-d / 2) + vy * hauteur / 2
            point2.Z = z1 + uz * (-d / 2) + vz * hauteur / 2
            point3.X = x2 + ux * (-d / 2) - vx * hauteur / 2
            point3.Y = y2 + uy * (-d / 2) - vy * hauteur / 2
            point3.Z = z2 + uz * (-d / 2) - vz * hauteur / 2
            point4.X = x2 + ux * (-d / 2) + vx * hauteur / 2
            point4.Y = y2 + uy * (-d / 2) + vy * hauteur / 2
            point4.Z = z2 + uz * (-d / 2) + vz * hauteur / 2
            dessin_plaque(couleur_rec2.ToArgb, True, indice)

            point1.X = x1 + ux * (-largeur - d / 2) - vx * hauteur / 2
            point1.Y = y1 + uy * (-largeur - d / 2) - vy * hauteur / 2
            point1.Z = z1 + uz * (-largeur - d / 2) - vz * hauteur / 2
            point2.X = x1 + ux * (-largeur - d / 2) + vx * hauteur / 2
            point2.Y = y1 + uy * (-largeur - d / 2) + vy * hauteur / 2
            point2.Z = z1 + uz * (-largeur - d / 2) + vz * hauteur / 2
            point3.X = x1 + ux * (-d / 2) - vx * hauteur / 2
            point3.Y = y1 + uy * (-d / 2) - vy * hauteur / 2
            point3.Z = z1 + uz * (-d / 2) - vz * hauteur / 2
            point4.X = x1 + ux * (-d / 2) + vx * hauteur / 2
            point4.Y = y1 + uy * (-d / 2) + vy * hauteur / 2
            point4.Z = z1 + uz * (-d / 2) + vz * hauteur / 2
            dessin_plaque(couleur_rec2.ToArgb, True, indice)


            point1.X = x2 + ux * (-largeur - d / 2) - vx * hauteur / 2
            point1.Y = y2 + uy * (-largeur - d / 2) - vy * hauteur / 2
            point1.Z = z2 + uz * (-largeur - d / 2) - vz * hauteur / 2
            point2.X = x2 + ux * (-largeur - d / 2) + vx * hauteur / 2
            point2.Y = y2 + uy * (-largeur - d / 2) + vy * hauteur / 2
            point2.Z = z2 + uz * (-largeur - d / 2) + vz * hauteur / 2
            point3.X = x2 + ux * (-d / 2) - vx * hauteur / 2
            point3.Y = y2 + uy * (-d / 2) - vy * hauteur / 2
            point3.Z = z2 + uz * (-d / 2) - vz * hauteur / 2
            point4.X = x2 + ux * (-d / 2) + vx * hauteur / 2
            point4.Y = y2 + uy * (-d / 2) + vy * hauteur / 2
            point4.Z = z2 + uz * (-d / 2) + vz * hauteur / 2
            dessin_plaque(couleur_rec2.ToArgb, True, indice)

            point1.X = x1 + ux * (largeur + d / 2) - vx * hauteur / 2
            point1.Y = y1 + uy * (largeur + d / 2) - vy * hauteur / 2
            point1.Z = z1 + uz * (largeur + d / 2) - vz * hauteur / 2
            point2.X = x1 + ux * (d / 2) - vx * hauteur / 2
            point2.Y = y1 + uy * (d / 2) - vy * hauteur / 2
            point2.Z = z1 + uz * (d / 2) - vz * hauteur / 2
            point3.X = x2 + ux * (largeur + d / 2) - vx * hauteur / 2
            point3.Y = y2 + uy * (largeur + d / 2) - vy * hauteur / 2
            point3.Z = z2 + uz * (largeur + d / 2) - vz * hauteur / 2
            point4.X = x2 + ux * (d / 2) - vx * hauteur / 2
            point4.Y = y2 + uy * (d / 2) - vy * hauteur / 2
            point4.Z = z2 + uz * (d / 2) - vz * hauteur / 2
            dessin_plaque(couleur_rec1.ToArgb, True, indice)

            point1.X = x1 + ux * (largeur + d / 2) + vx * hauteur / 2
            point1.Y = y1 + uy * (largeur + d / 2) + vy * hauteur / 2
            point1.Z = z1 + uz * (largeur + d / 2) + vz * hauteur / 2
            point2.X = x1 + ux * (d / 2) + vx * hauteur / 2
            point2.Y = y1 + uy * (d / 2) + vy * hauteur / 2
            point2.Z = z1 + uz * (d / 2) + vz * hauteur / 2
            point3.X = x2 + ux * (largeur + d / 2) + vx * hauteur / 2
            point3.Y = y2 + uy * (largeur + d / 2) + vy * hauteur / 2
            point3.Z = z2 + uz * (largeur + d / 2) + vz * hauteur / 2
            point4.X = x2 + ux * (d / 2) + vx * hauteur / 2
            point4.Y = y2 + uy * (d / 2) + vy * hauteur / 2
            point4.Z = z2 + uz * (d / 2) + vz * hauteur / 2
            dessin_plaque(couleur_rec1.ToArgb, True, indice)

            point1.X = x1 + ux * (largeur + d / 2) - vx * hauteur / 2
            point1.Y = y1 + uy * (largeur + d / 2) - vy * hauteur / 2
            point1.Z = z1 + uz * (largeur + d / 2) - vz * hauteur / 2
            point2.X = x1 + ux * (largeur + d / 2) + vx * hauteur / 2
            point2.Y = y1 + uy * (largeur + d / 2) + vy * hauteur / 2
            point2.Z = z1 + uz * (largeur + d / 2) + vz * hauteur / 2
            point3.X = x2 + ux * (largeur + d / 2) - vx * hauteur / 2
            point3.Y = y2 + uy * (largeur + d / 2) - vy * hauteur / 2
            point3.Z = z2 + uz * (largeur + d / 2) - vz * hauteur / 2
            point4.X = x2 + ux * (largeur + d / 2) + vx * hauteur / 2
            point4.Y = y2 + uy * (largeur + d / 2) + vy * hauteur / 2
            point4.Z = z2 + uz * (largeur + d / 2) + vz * hauteur / 2
            dessin_plaque(couleur_rec2.ToArgb, True, indice)

            point1.X = x1 + ux * (d / 2) - vx * hauteur / 2
            point1.Y = y1 + uy * (d / 2) - vy * hauteur / 2
            point1.Z = z1 + uz * (d / 2) - vz * hauteur / 2
            point2.X = x1 + ux * (d / 2) + vx * hauteur / 2
            point2.Y = y1 + uy * (d / 2) + vy * hauteur / 2
            point2.Z = z1 + uz * (d / 2) + vz * hauteur / 2
            point3.X = x2 + ux * (d / 2) - vx * hauteur / 2
            point3.Y = y2 + uy * (d / 2) - vy * hauteur / 2
            point3.Z = z2 + uz * (d / 2) - vz * hauteur / 2
            point4.X = x2 + ux * (d / 2) + vx * hauteur / 2
            point4.Y = y2 + uy * (d / 2) + vy * hauteur / 2
            point4.Z = z2 + uz * (d / 2) + vz * hauteur / 2
            dessin_plaque(couleur_rec2.ToArgb, True, indice)

            point1.X = x1 + ux * (largeur + d / 2) - vx * hauteur / 2
            point1.Y = y1 + uy * (largeur + d / 2) - vy * hauteur / 2
            point1.Z = z1 + uz * (largeur + d / 2) - vz * hauteur / 2
            point2.X = x1 + ux * (largeur + d / 2) + vx * hauteur / 2
            point2.Y = y1 + uy * (largeur + d / 2) + vy * hauteur / 2
            point2.Z = z1 + uz * (largeur + d / 2) + vz * hauteur / 2
            point3.X = x1 + ux * (d / 2) - vx * hauteur / 2
            point3.Y = y1 + uy * (d / 2) - vy * hauteur / 2
            point3.Z = z1 + uz * (d / 2) - vz * hauteur / 2
            point4.X = x1 + ux * (d / 2) + vx * hauteur / 2
            point4.Y = y1 + uy * (d / 2) + vy * hauteur / 2
            point4.Z = z1 + uz * (d / 2) + vz * hauteur / 2
            dessin_plaque(couleur_rec2.ToArgb, True, indice)

            point1.X = x2 + ux * (largeur + d / 2) - vx * hauteur / 2
            point1.Y = y2 + uy * (largeur + d / 2) - vy * hauteur / 2
            point1.Z = z2 + uz * (largeur + d / 2) - vz * hauteur / 2
            point2.X = x2 + ux * (largeur + d / 2) + vx * hauteur / 2
            point2.Y = y2 + uy * (largeur + d / 2) + vy * hauteur / 2
            point2.Z = z2 + uz * (largeur + d / 2) + vz * hauteur / 2
            point3.X = x2 + ux * (d / 2) - vx * hauteur / 2
            point3.Y = y2 + uy * (d / 2) - vy * hauteur / 2
            point3.Z = z2 + uz * (d / 2) - vz * hauteur / 2
            point4.X = x2 + ux * (d / 2) + vx * hauteur / 2
            point4.Y = y2 + uy * (d / 2) + vy * hauteur / 2
            point4.Z = z2 + uz * (d / 2) + vz * hauteur / 2
            dessin_plaque(couleur_rec2.ToArgb, True, indice)

        End If

    End Sub

    ''' <summary>
    ''' Draws a dark gray plate of size l by h centred on node indice, lying in the plane normal to
    ''' the axis named by normale_platine, then its anchors as black discs. indice indexes
    ''' données_noeuds directly rather than matching a Numero. An axis value other than "X", "Y" or
    ''' "Z" draws nothing. No bar index is passed, so these plates are never picked or tinted.
    ''' </summary>
    Public Sub dessin_platine(ByVal indice As Integer)
        Dim x, y, z As Single
        Dim a, b, h, l As Single

        x = données_noeuds(indice).CoordX
        y = données_noeuds(indice).CoordY
        z = données_noeuds(indice).CoordZ
        l = données_noeuds(indice).l
        h = données_noeuds(indice).h
        a = données_noeuds(indice).a
        b = données_noeuds(indice).b

        ' Dimensionnement de la platine

        If données_noeuds(indice).normale_platine = "X" Then
            point1.X = x
            point1.Y = y - l / 2
            point1.Z = z - h / 2
            point2.X = x
            point2.Y = y + l / 2
            point2.Z = z - h / 2
            point3.X = x
            point3.Y = y - l / 2
            point3.Z = z + h / 2
            point4.X = x
            point4.Y = y + l / 2
            point4.Z = z + h / 2
            dessin_plaque(Color.DarkGray.ToArgb, False)
        End If

        ' For a Y normal, l lies along X and h along Z.
        If données_noeuds(indice).normale_platine = "Y" Then
            point1.X = x - l / 2
            point1.Y = y
            point1.Z = z - h / 2
            point2.X = x + l / 2
            point2.Y = y
            point2.Z = z - h / 2
            point3.X = x - l / 2
            point3.Y = y
            point3.Z = z + h / 2
            point4.X = x + l / 2
            point4.Y = y
            point4.Z = z + h / 2
            dessin_plaque(Color.DarkGray.ToArgb, False)
        End If

        ' For a Z normal, h lies along X and l along Y.
        If données_noeuds(indice).normale_platine = "Z" Then
            point1.X = x - h / 2
            point1.Y = y - l / 2
            point1.Z = z
            point2.X = x + h / 2
            point2.Y = y - l / 2
            point2.Z = z
            point3.X = x - h / 2
            point3.Y = y + l / 2
            point3.Z = z
            point4.X = x + h / 2
            point4.Y = y + l / 2
            point4.Z = z
            dessin_plaque(Color.DarkGray.ToArgb, False)
        End If

        ' Dimensionnement des chevilles

        If données_noeuds(indice).normale_platine = "X" Then
            ' For an X normal, the anchors keep x and sit at ±a/2 on Y and/or ±b/2 on Z. With two
            ' anchors they lie along the axis named by axe_chevilles; with four they sit at the
            ' corners of an a by b rectangle. Any other nombre_chevilles draws none. Each anchor
            ' is drawn twice, once per offset passed to dessin_cheville.
            point1.X = x
            If données_noeuds(indice).nombre_chevilles = 2 Then
                If données_noeuds(indice).axe_chevilles = "Y" Then
                    point1.Y = y - (a / 2)
                    point1.Z = z
                    dessin_cheville(point1, 1, rayon_cheville, "X")
                    dessin_cheville(point1, -1, rayon_cheville, "X")
                    point1.Y = y + (a / 2)
                    point1.Z = z
                    dessin_cheville(point1, 12, rayon_cheville, "X")
                    dessin_cheville(point1, -1, rayon_cheville, "X")
                End If

                If données_noeuds(indice).axe_chevilles = "Z" Then
                    point1.Y = y
                    point1.Z = z - (b / 2)
                    dessin_cheville(point1, 12, rayon_cheville, "X")
                    dessin_cheville(point1, -1, rayon_cheville, "X")
                    point1.Y = y
                    point1.Z = z + (b / 2)
                    dessin_cheville(point1, 1, rayon_cheville, "X")
                    dessin_cheville(point1, -1, rayon_cheville, "X")
                End If
            End If

            If données_noeuds(indice).nombre_chevilles = 4 Then
                point1.Y = y - (a / 2)
                point1.Z = z - (b / 2)
                dessin_cheville(point1, 1, rayon_cheville, "X")
                dessin_cheville(point1, -1, rayon_cheville, "X")
                point1.Y = y + (a / 2)
                point1.Z = z - (b / 2)
                dessin_cheville(point1, 1, rayon_cheville, "X")
                dessin_cheville(point1, -1, rayon_cheville, "X")
                point1.Y = y - (a / 2)
                point1.Z = z + (b / 2)
                dessin_cheville(point1, 1, rayon_cheville, "X")
                dessin_cheville(point1, -1, rayon_cheville, "X")
                point1.Y = y + (a / 2)
                point1.Z = z + (b / 2)
                dessin_cheville(point1, 1, rayon_cheville, "X")
                dessin_cheville(point1, -1, rayon_cheville, "X")
            End If
        End If

        If données_noeuds(indice).normale_platine = "Y" Then

            point1.Y = y
            If données_noeuds(indice).nombre_chevilles = 2 Then
                If données_noeuds(indice).axe_chevilles = "X" Then
                    point1.X = x - (a / 2)
                    point1.Z = z
                    dessin_cheville(point1, 1, rayon_cheville, "Y")
                    dessin_cheville(point1, -1, rayon_cheville, "Y")
                    point1.X = x + (a / 2)
                    point1.Z = z
                    dessin_cheville(point1, 1, rayon_cheville, "Y")
                    dessin_cheville(point1, -1, rayon_cheville, "Y")
                End If

                If données_noeuds(indice).axe_chevilles = "Z" Then
                    point1.X = x
                    point1.Z = z - (b / 2)
                    dessin_cheville(point1, 1, rayon_cheville, "Y")
                    dessin_cheville(point1, -1, rayon_cheville, "Y")
                    point1.X = x
                    point1.Z = z + (b / 2)
                    dessin_cheville(point1, 1, rayon_cheville, "Y")
                    dessin_cheville(point1, -1, rayon_cheville, "Y")
                End If
            End If

            If données_noeuds(indice).nombre_chevilles = 4 Then
                point1.X = x - (a / 2)
                point1.Z = z - (b / 2)
                dessin_cheville(point1, 1, rayon_cheville, "Y")
                dessin_cheville(point1, -1, rayon_cheville, "Y")
                point1.X = x + (a / 2)
                point1.Z = z - (b / 2)
                dessin_cheville(point1, 1, rayon_cheville, "Y")
                dessin_cheville(point1, -1, rayon_cheville, "Y")
                point1.X = x - (a / 2)
                point1.Z = z + (b / 2)
                dessin_cheville(point1, 1, rayon_cheville, "Y")
                dessin_cheville(point1, -1, rayon_cheville, "Y")
                point1.X = x + (a / 2)
                point1.Z = z + (b / 2)
                dessin_cheville(point1, 1, rayon_cheville, "Y")
                dessin_cheville(point1, -1, rayon_cheville, "Y")
            End If
        End If

        If données_noeuds(indice).normale_platine = "Z" Then
            point1.Z = z
            If données_noeuds(indice).nombre_chevilles = 2 Then
                If données_noeuds(indice).axe_chevilles = "X" Then
                    ' For a Z normal, b is laid along X and a along Y.
                    point1.X = x - (b / 2)
                    point1.Y = y
                    dessin_cheville(point1, 1, rayon_cheville, "Z")
                    dessin_cheville(point1, -1, rayon_cheville, "Z")
                    point1.X = x + (b / 2)
                    point1.Y = y
                    dessin_cheville(point1, 1, rayon_cheville, "Z")
                    dessin_cheville(point1, -1, rayon_cheville, "Z")
                End If

                If données_noeuds(indice).axe_chevilles = "Y" Then
                    point1.X = x
                    point1.Y = y - (a / 2)
                    dessin_cheville(point1, 1, rayon_cheville, "Z")
                    dessin_cheville(point1, -1, rayon_cheville, "Z")
                    point1.X = x
                    point1.Y = y + (a / 2)
                    dessin_cheville(point1, 1, rayon_cheville, "Z")
                    dessin_cheville(point1, -1, rayon_cheville, "Z")
                End If
            End If

            If données_noeuds(indice).nombre_chevilles = 4 Then
                point1.X = x - (b / 2)
                point1.Y = y - (a / 2)
                dessin_cheville(point1, 1, rayon_cheville, "Z")
                dessin_cheville(point1, -1, rayon_cheville, "Z")
                point1.X = x + (b / 2)
                point1.Y = y - (a / 2)
                dessin_cheville(point1, 1, rayon_cheville, "Z")
                dessin_cheville(point1, -1, rayon_cheville, "Z")
                point1.X = x - (b / 2)
                point1.Y = y + (a / 2)
                dessin_cheville(point1, 1, rayon_cheville, "Z")
                dessin_cheville(point1, -1, rayon_cheville, "Z")
                point1.X = x + (b / 2)
                point1.Y = y + (a / 2)
                dessin_cheville(point1, 1, rayon_cheville, "Z")
                dessin_cheville(point1, -1, rayon_cheville, "Z")
            End If
        End If

    End Sub
    ''' <summary>
    ''' Draws a flat disc of radius rayon as 36 triangles of 10°, fanned around its centre in the
    ''' plane normal to normale, after shifting the centre by decalage along that normal. The
    ''' parameter point1 hides the module field, so the shift leaves the caller's point1 unchanged.
    ''' point2 and point3, however, are the shared fields and are overwritten.
    ''' </summary>
    Private Sub dessin_cheville(ByVal point1 As Vector3, ByVal decalage As Single, ByVal rayon As Integer, ByVal normale As String)
        Dim teta As Single
        Dim i As Integer

        If normale = "X" Then point1.X = point1.X + decalage
        If normale = "Y" Then point1.Y = point1.Y + decalage
        If normale = "Z" Then point1.Z = point1.Z + decalage

        For i = 0 To 35
            ' Example: i = 35 gives 350°, and point3 at teta + 10° closes the ring at 360°.
            teta = 10 * i * RAD
            If normale = "X" Then
                point2.X = point1.X
                point2.Y = point1.Y + rayon * Math.Sin(teta)
                point2.Z = point1.Z + rayon * Math.Cos(teta)
                point3.X = point1.X
                point3.Y = point1.Y + rayon * Math.Sin(teta + RAD * 10)
                point3.Z = point1.Z + rayon * Math.Cos(teta + RAD * 10)
            End If
            If normale = "Y" Then
                point2.X = point1.X + rayon * Math.Cos(teta)
                point2.Y = point1.Y
                point2.Z = point1.Z + rayon * Math.Sin(teta)
                point3.X = point1.X + rayon * Math.Cos(teta + RAD * 10)
                point3.Y = point1.Y
                point3.Z = point1.Z + rayon * Math.Sin(teta + RAD * 10)
            End If
            If normale = "Z" Then
                point2.X = point1.X + rayon * Math.Cos(teta)
                point2.Y = point1.Y + rayon * Math.Sin(teta)
                point2.Z = point1.Z
                point3.X = point1.X + rayon * Math.Cos(teta + RAD * 10)
                point3.Y = point1.Y + rayon * Math.Sin(teta + RAD * 10)
                point3.Z = point1.Z
            End If

            Dessin_triangle(point1, point2, point3, Color.Black.ToArgb)
        Next
    End Sub

    ''' <summary>
    ''' Draws the bar's local axes as three lines from a point on the bar, each one fifth of the
    ''' bar's longueur long: v in red, w in green and u in gray. It then labels them through
    ''' Graphique with matrice_world.
    ''' </summary>
    Public Sub dessin_repere_local(ByVal indice As Integer, ByVal matrice_world As Matrix)
        Dim taille As Single
        taille = données_barres(indice).longueur
        Dim ux, uy, uz, vx, vy, vz, wx, wy, wz As Single
        ux = données_barres(indice).u.X
        uy = données_barres(indice).u.Y
        uz = données_barres(indice).u.Z
        vx = données_barres(indice).v.X
        vy = données_barres(indice).v.Y
        vz = données_barres(indice).v.Z
        wx = données_barres(indice).w.X
        wy = données_barres(indice).w.Y
        wz = données_barres(indice).w.Z
        Solveur.récupération_noeuds_barre(indice)
        ' The origin lies at the fraction 1 / (2 + Numero / 30) of the way from node1 to node2.
        ' VB's / is a floating division, so Numero 0 gives the midpoint, 30 gives a third and 60 a
        ' quarter, moving the origin toward node1 as Numero grows.
        point1.X = données_noeuds(noeud1).CoordX + (données_noeuds(noeud2).CoordX - données_noeuds(noeud1).CoordX) / (2 + données_barres(indice).Numero / 30)
        point1.Y = données_noeuds(noeud1).CoordY + (données_noeuds(noeud2).CoordY - données_noeuds(noeud1).CoordY) / (2 + données_barres(indice).Numero / 30)
        point1.Z = données_noeuds(noeud1).CoordZ + (données_noeuds(noeud2).CoordZ - données_noeuds(noeud1).CoordZ) / (2 + données_barres(indice).Numero / 30)

        point2.X = point1.X + vx * taille / 5
        point2.Y = point1.Y + vy * taille / 5
        point2.Z = point1.Z + vz * taille / 5

        point3.X = point1.X + wx * taille / 5
        point3.Y = point1.Y + wy * taille / 5
        point3.Z = point1.Z + wz * taille / 5

        point4.X = point1.X + ux * taille / 5
        point4.Y = point1.Y + uy * taille / 5
        point4.Z = point1.Z + uz * taille / 5

        Dessin_barre(point1, point2, Color.Red.ToArgb)
        Dessin_barre(point1, point3, Color.Green.ToArgb)
        Dessin_barre(point1, point4, Color.Gray.ToArgb)
        Graphique.ecriture_etiquette("u", point4, Color.Gray, matrice_world, Graphique.eEcritureType.repere_local)
        Graphique.ecriture_etiquette("v", point2, Color.Red, matrice_world, Graphique.eEcritureType.repere_local)
        Graphique.ecriture_etiquette("w", point3, Color.Green, matrice_world, Graphique.eEcritureType.repere_local)
    End Sub

    ''' <summary>
    ''' Draws a 9-faceted tube between the two points. Each facet is a 40° quad whose corners lie
    ''' diametre/2 from the axis, and its two end edges are also drawn as red lines. Indice_Barre
    ''' goes to dessin_plaque so the tube can be picked and tinted; the default -1 turns both off.
    ''' Coincident endpoints make taille zero and the direction components NaN.
    ''' </summary>
    Public Sub Dessin_cylindre(ByVal noeud1_x As Single, ByVal noeud1_y As Single, ByVal noeud1_z As Single, ByVal noeud2_x As Single, ByVal noeud2_y As Single, ByVal noeud2_z As Single, ByVal diametre As Single, ByVal code_couleur As Integer, Optional ByVal Indice_Barre As Integer = -1)
        Dim i As Integer
        Dim taille, teta As Single
        Dim ux, uy, uz As Single

        taille = Math.Sqrt((noeud2_x - noeud1_x) ^ 2 + (noeud2_y - noeud1_y) ^ 2 + (noeud2_z - noeud1_z) ^ 2)
        ux = (noeud2_x - noeud1_x) / taille
        uy = (noeud2_y - noeud1_y) / taille
        uz = (noeud2_z - noeud1_z) / taille

        For i = 0 To 8
            teta = 40 * i * RAD
            ' Each call rewrites the module fields vx, vy and vz, so the first pair of corners
            ' must be built before the second call, at teta + 40°.
            calcul_repere_local(ux, uy, uz, teta)
            point1.X = noeud1_x + vx * diametre / 2
            point1.Y = noeud1_y + vy * diametre / 2
            point1.Z = noeud1_z + vz * diametre / 2
            point3.X = noeud2_x + vx * diametre / 2
            point3.Y = noeud2_y + vy * diametre / 2
            point3.Z = noeud2_z + vz * diametre / 2
            teta = 40 * (i + 1) * RAD
            calcul_repere_local(ux, uy, uz, teta)
            point2.X = noeud1_x + vx * diametre / 2
            point2.Y = noeud1_y + vy * diametre / 2
            point2.Z = noeud1_z + vz * diametre / 2
            point4.X = noeud2_x + vx * diametre / 2
            point4.Y = noeud2_y + vy * diametre / 2
            point4.Z = noeud2_z + vz * diametre / 2
            dessin_plaque(code_couleur, False, Indice_Barre)

            Dessin_barre(point1, point2, Color.Red.ToArgb)
            Dessin_barre(point3, point4, Color.Red.ToArgb)
        Next
    End Sub

    ''' <summary>
    ''' Draws a cone as a fan of 9 triangles of 40° each. The base circle of diameter diametre
    ''' surrounds the first point and the apex is the second point. Only triangles are drawn, with
    ''' no outline and no picking.
    ''' </summary>
    Public Sub dessin_cone(ByVal noeud1_x As Single, ByVal noeud1_y As Single, ByVal noeud1_z As Single, ByVal noeud2_x As Single, ByVal noeud2_y As Single, ByVal noeud2_z As Single, ByVal diametre As Single, ByVal code_couleur As Integer)
        Dim i As Integer
        Dim taille, teta As Single
        Dim ux, uy, uz As Single

        taille = Math.Sqrt((noeud2_x - noeud1_x) ^ 2 + (noeud2_y - noeud1_y) ^ 2 + (noeud2_z - noeud1_z) ^ 2)
        ux = (noeud2_x - noeud1_x) / taille
        uy = (noeud2_y - noeud1_y) / taille
        uz = (noeud2_z - noeud1_z) / taille

        point3.X = noeud2_x
        point3.Y = noeud2_y
        point3.Z = noeud2_z

        For i = 0 To 8
            teta = 40 * i * RAD
            calcul_repere_local(ux, uy, uz, teta)
            point1.X = noeud1_x + vx * diametre / 2
            point1.Y = noeud1_y + vy * diametre / 2
            point1.Z = noeud1_z + vz * diametre / 2
            teta = 40 * (i + 1) * RAD
            calcul_repere_local(ux, uy, uz, teta)
            point2.X = noeud1_x + vx * diametre / 2
            point2.Y = noeud1_y + vy * diametre / 2
            point2.Z = noeud1_z + vz * diametre / 2

            Dessin_triangle(point1, point2, point3, code_couleur)

        Next
    End Sub

    ''' <summary>
    ''' Draws one arrow per nonzero component of load numero, scaled by ponderation, along axes
    ''' chosen by type. "local" takes the u, v and w axes of bar position; "global" takes unit X, Y
    ''' and Z. The tip always rests on the node: a shaft of diameter taille runs from longueur to
    ''' lfleche out from the node, and a cone of diameter 4 * taille runs from lfleche to the node.
    ''' </summary>
    Private Sub dessin_effort(ByVal noeud_x As Single, ByVal noeud_y As Single, ByVal noeud_z As Single, ByVal numero As Integer, ByVal longueur As Single, ByVal taille As Integer, ByVal couleur As Integer, ByVal type As String, ByVal position As Integer, Optional ByVal etiquette As Boolean = True, Optional ByVal ponderation As Double = 1)
        Dim Fx, Fy, Fz As Double
        Dim u1, u2, u3 As Single
        Dim v1, v2, v3 As Single
        Dim w1, w2, w3 As Single
        'dessin des forces 
        'dessin de la flèche
        Dim lfleche As Integer
        Dim point_text As Vector3
        ' lfleche is four times the global load diameter, so the cone length does not follow the
        ' taille passed in.
        lfleche = 4 * diametre_chargement
        If type = "local" Then
            u1 = données_barres(position).u.X
            u2 = données_barres(position).u.Y
            u3 = données_barres(position).u.Z
            v1 = données_barres(position).v.X
            v2 = données_barres(position).v.Y
            v3 = données_barres(position).v.Z
            w1 = données_barres(position).w.X
            w2 = données_barres(position).w.Y
            w3 = données_barres(position).w.Z
        End If
        If type = "global" Then
            u1 = 1
            u2 = 0
            u3 = 0
            v1 = 0
            v2 = 1
            v3 = 0
            w1 = 0
            w2 = 0
            w3 = 1
        End If
        Fx = ponderation * données_charges(numero).FX
        Fy = ponderation * données_charges(numero).FY
        Fz = ponderation * données_charges(numero).FZ

        ' A negative component puts the arrow on the positive side, pointing back at the node. For
        ' example, Fx = -1000 with u = (1, 0, 0) runs the shaft from x + longueur to x + lfleche
        ' and puts the cone tip at x, pointing toward -X. A positive component mirrors this, and
        ' zero draws nothing.
        If Fx < 0 Then
            Dessin_cylindre(noeud_x + longueur * u1, noeud_y + longueur * u2, noeud_z + longueur * u3, noeud_x + lfleche * u1, noeud_y + lfleche * u2, noeud_z + lfleche * u3, taille, couleur)
            dessin_cone(noeud_x + lfleche * u1, noeud_y + lfleche * u2, noeud_z + lfleche * u3, noeud_x, noeud_y, noeud_z, 4 * taille, couleur)
            point_text.X = noeud_x + longueur * u1
            point_text.Y = noeud_y + longueur * u2
            point_text.Z = noeud_z + longueur * u3
            ' The label sits at the shaft's far end. A "Nodal" load shows FX in N whenever
            ' etiquette_chargements is set. A line load shows PX (global) or PU (local) in N/mm
            ' only when etiquette is also True.
            If données_charges(numero).Type = "Nodal" And etiquette_chargements Then Graphique.ecriture_etiquette("FX = " & Fx.ToString & " N", point_text, couleur_forces, matrice_World, Graphique.eEcritureType.effort)
            If données_charges(numero).Type = "Linéique" And etiquette_chargements And etiquette Then Graphique.ecriture_etiquette("PX = " & Fx.ToString & " N/mm", point_text, couleur_lineique, matrice_World, Graphique.eEcritureType.effort)
            If données_charges(numero).Type = "Linéique local" And etiquette_chargements And etiquette Then Graphique.ecriture_etiquette("PU = " & Fx.ToString & " N/mm", point_text, couleur_lineique, matrice_World, Graphique.eEcritureType.effort)
        End If

        If Fx > 0 Then
            Dessin_cylindre(noeud_x - longueur * u1, noeud_y - longueur * u2, noeud_z - longueur * u3, noeud_x - lfleche * u1, noeud_y - lfleche * u2, noeud_z - lfleche * u3, taille, couleur)
            dessin_cone(noeud_x - lfleche * u1, noeud_y - lfleche * u2, noeud_z - lfleche * u3, noeud_x, noeud_y, noeud_z, 4 * taille, couleur)
            point_text.X = noeud_x - longueur * u1
            point_text.Y = noeud_y - longueur * u2
            point_text.Z = noeud_z - longueur * u3
            If données_charges(numero).Type = "Nodal" And etiquette_chargements Then Graphique.ecriture_etiquette("FX = " & Fx.ToString & " N", point_text, couleur_forces, matrice_World, Graphique.eEcritureType.effort)
            If données_charges(numero).Type = "Linéique" And etiquette And etiquette_chargements Then Graphique.ecriture_etiquette("PX = " & Fx.ToString & " N/mm", point_text, couleur_lineique, matrice_World, Graphique.eEcritureType.effort)
            If données_charges(numero).Type = "Linéique local" And etiquette And etiquette_chargements Then Graphique.ecriture_etiquette("PU = " & Fx.ToString & " N/mm", point_text, couleur_lineique, matrice_World, Graphique.eEcritureType.effort)
        End If

        If Fy < 0 Then
            Dessin_cylindre(noeud_x + longueur * v1, noeud_y + longueur * v2, noeud_z + longueur * v3, noeud_x + lfleche * v1, noeud_y + lfleche * v2, noeud_z + lfleche * v3, taille, couleur)
            dessin_cone(noeud_x + lfleche * v1, noeud_y + lfleche * v2, noeud_z + lfleche * v3, noeud_x, noeud_y, noeud_z, 4 * taille, couleur)
            point_text.X = noeud_x + longueur * v1
            point_text.Y = noeud_y + longueur * v2
            point_text.Z = noeud_z + longueur * v3
            If données_charges(numero).Type = "Nodal" And etiquette_chargements Then Graphique.ecriture_etiquette("FY = " & Fy.ToString & " N", point_text, couleur_forces, matrice_World, Graphique.eEcritureType.effort)
            If données_charges(numero).Type = "Linéique" And etiquette And etiquette_chargements Then Graphique.ecriture_etiquette("PY = " & Fy.ToString & " N/mm", point_text, couleur_lineique, matrice_World, Graphique.eEcritureType.effort)
            If données_charges(numero).Type = "Linéique local" And etiquette And etiquette_chargements Then Graphique.ecriture_etiquette("PV = " & Fy.ToString & " N/mm", point_text, couleur_lineique, matrice_World, Graphique.eEcritureType.effort)
        End If

        If Fy > 0 Then
            Dessin_cylindre(noeud_x - longueur * v1, noeud_y - longueur * v2, noeud_z - longueur * v3, noeud_x - lfleche * v1, noeud_y - lfleche * v2, noeud_z - lfleche * v3, taille, couleur)
            dessin_cone(noeud_x - lfleche * v1, noeud_y - lfleche * v2, noeud_z - lfleche * v3, noeud_x, noeud_y, noeud_z, 4 * taille, couleur)
            point_text.X = noeud_x - longueur * v1
            point_text.Y = noeud_y - longueur * v2
            point_text.Z = noeud_z - longueur * v3
            If données_charges(numero).Type = "Nodal" And etiquette_chargements Then Graphique.ecriture_etiquette("FY = " & Fy.ToString & " N", point_text, couleur_forces, matrice_World, Graphique.eEcritureType.effort)
            If données_charges(numero).Type = "Linéique" And etiquette And etiquette_chargements Then Graphique.ecriture_etiquette("PY = " & Fy.ToString & " N/mm", point_text, couleur_lineique, matrice_World, Graphique.eEcritureType.effort)
            If données_charges(numero).Type = "Linéique local" And etiquette And etiquette_chargements Then Graphique.ecriture_etiquette("PV = " & Fy.ToString & " N/mm", point_text, couleur_lineique, matrice_World, Graphique.eEcritureType.effort)
        End If


        If Fz < 0 Then
            Dessin_cylindre(noeud_x + longueur * w1, noeud_y + longueur * w2, noeud_z + longueur * w3, noeud_x + lfleche * w1, noeud_y + lfleche * w2, noeud_z + lfleche * w3, taille, couleur)
            dessin_cone(noeud_x + lfleche * w1, noeud_y + lfleche * w2, noeud_z + lfleche * w3, noeud_x, noeud_y, noeud_z, 4 * taille, couleur)
            point_text.X = noeud_x + longueur * w1
            point_text.Y = noeud_y + longueur * w2
            point_text.Z = noeud_z + longueur * w3
            If données_charges(numero).Type = "Nodal" And etiquette_chargements Then Graphique.ecriture_etiquette("FZ = " & Fz.ToString & " N", point_text, couleur_forces, matrice_World, Graphique.eEcritureType.effort)
            If données_charges(numero).Type = "Linéique" And etiquette And etiquette_chargements Then Graphique.ecriture_etiquette("PZ = " & Fz.ToString & " N/mm", point_text, couleur_lineique, matrice_World, Graphique.eEcritureType.effort)
            If données_charges(numero).Type = "Linéique local" And etiquette And etiquette_chargements Then Graphique.ecriture_etiquette("PW = " & Fz.ToString & " N/mm", point_text, couleur_lineique, matrice_World, Graphique.eEcritureType.effort)
        End If

        If Fz > 0 Then
            Dessin_cylindre(noeud_x - longueur * w1, noeud_y - longueur * w2, noeud_z - longueur * w3, noeud_x - lfleche * w1, noeud_y - lfleche * w2, noeud_z - lfleche * w3, taille, couleur)
            dessin_cone(noeud_x - lfleche * w1, noeud_y - lfleche * w2, noeud_z - lfleche * w3, noeud_x, noeud_y, noeud_z, 4 * taille, couleur)
            point_text.X = noeud_x - longueur * w1
            point_text.Y = noeud_y - longueur * w2
            point_text.Z = noeud_z - longueur * w3
            If données_charges(numero).Type = "Nodal" And etiquette_chargements Then Graphique.ecriture_etiquette("FZ = " & Fz.ToString & " N", point_text, couleur_forces, matrice_World, Graphique.eEcritureType.effort)
            If données_charges(numero).Type = "Linéique" And etiquette And etiquette_chargements Then Graphique.ecriture_etiquette("PZ = " & Fz.ToString & " N/mm", point_text, couleur_lineique, matrice_World, Graphique.eEcritureType.effort)
            If données_charges(numero).Type = "Linéique local" And etiquette And etiquette_chargements Then Graphique.ecriture_etiquette("PW = " & Fz.ToString & " N/mm", point_text, couleur_lineique, matrice_World, Graphique.eEcritureType.effort)
        End If

    End Sub

    ''' <summary>
    ''' Draws an axis-aligned cube of edge taille centred on (x, y, z) as six outlined faces, in the
    ''' order +X, -Y, -X, +Y, -Z, +Z. Each dessin_plaque call reuses corners left by the one before.
    ''' </summary>
    Public Sub dessin_cube(ByVal x As Single, ByVal y As Single, ByVal z As Single, ByVal taille As Single, ByVal code_couleur As Integer)
        Dim d, xmax, xmin, ymax, ymin, zmax, zmin As Single

        d = taille / 2
        xmax = x + d
        xmin = x - d
        ymax = y + d
        ymin = y - d
        zmax = z + d
        zmin = z - d
        point1.X = xmax
        point1.Y = ymin
        point1.Z = zmin
        point2.X = xmax
        point2.Y = ymax
        point2.Z = zmin
        point3.X = xmax
        point3.Y = ymin
        point3.Z = zmax
        point4.X = xmax
        point4.Y = ymax
        point4.Z = zmax
        dessin_plaque(code_couleur, True)
        ' From here on, only the corners that change are set. point1 and point3 carry over from
        ' the +X face, giving the face at Y = ymin.
        point2.X = xmin
        point2.Y = ymin
        point2.Z = zmin
        point4.X = xmin
        point4.Y = ymin
        point4.Z = zmax
        dessin_plaque(code_couleur, True)
        point1.X = xmin
        point1.Y = ymax
        point1.Z = zmin
        point3.X = xmin
        point3.Y = ymax
        point3.Z = zmax
        dessin_plaque(code_couleur, True)
        point2.X = xmax
        point2.Y = ymax
        point2.Z = zmin
        point4.X = xmax
        point4.Y = ymax
        point4.Z = zmax
        dessin_plaque(code_couleur, True)
        point3.X = xmin
        point3.Y = ymin
        point3.Z = zmin
        point4.X = xmax
        point4.Y = ymin
        point4.Z = zmin
        dessin_plaque(code_couleur, True)
        point1.X = xmax
        point1.Y = ymin
        point1.Z = zmax
        point2.X = xmax
        point2.Y = ymax
        point2.Z = zmax
        point3.X = xmin
        point3.Y = ymin
        point3.Z = zmax
        point4.X = xmin
        point4.Y = ymax
        point4.Z = zmax
        dessin_plaque(code_couleur, True)
    End Sub

    ''' <summary>
    ''' Draws the same six faces as the overload above, for a centre given as a vector.
    ''' </summary>
    Public Sub dessin_cube(ByVal pos As Vector3, ByVal taille As Single, ByVal code_couleur As Integer)
        Dim d, xmax, xmin, ymax, ymin, zmax, zmin As Single

        d = taille / 2
        xmax = pos.X + d
        xmin = pos.X - d
        ymax = pos.Y + d
        ymin = pos.Y - d
        zmax = pos.Z + d
        zmin = pos.Z - d
        point1.X = xmax
        point1.Y = ymin
        point1.Z = zmin
        point2.X = xmax
        point2.Y = ymax
        point2.Z = zmin
        point3.X = xmax
        point3.Y = ymin
        point3.Z = zmax
        point4.X = xmax
        point4.Y = ymax
        point4.Z = zmax
        dessin_plaque(code_couleur, True)
        point2.X = xmin
        point2.Y = ymin
        point2.Z = zmin
        point4.X = xmin
        point4.Y = ymin
        point4.Z = zmax
        dessin_plaque(code_couleur, True)
        point1.X = xmin
        point1.Y = ymax
        point1.Z = zmin
        point3.X = xmin
        point3.Y = ymax
        point3.Z = zmax
        dessin_plaque(code_couleur, True)
        point2.X = xmax
        point2.Y = ymax
        point2.Z = zmin
        point4.X = xmax
        point4.Y = ymax
        point4.Z = zmax
        dessin_plaque(code_couleur, True)
        point3.X = xmin
        point3.Y = ymin
        point3.Z = zmin
        point4.X = xmax
        point4.Y = ymin
        point4.Z = zmin
        dessin_plaque(code_couleur, True)
        point1.X = xmax
        point1.Y = ymin
        point1.Z = zmax
        point2.X = xmax
        point2.Y = ymax
        point2.Z = zmax
        point3.X = xmin
        point3.Y = ymin
        point3.Z = zmax
        point4.X = xmin
        point4.Y = ymax
        point4.Z = zmax
        dessin_plaque(code_couleur, True)
    End Sub

    ''' <summary>
    ''' taille is the radius. The sphere has eight bands from Z offset -taille to +taille in steps
    ''' of taille/4, each split into 36 quads of 10°, so 288 quads in all. Each ring's radius is
    ''' √(taille² - offset²). For example, j = -3 gives offset1 = -taille, a ring of radius 0 at the
    ''' pole; j = 4 puts the upper ring at the other pole.
    ''' </summary>
    Public Sub dessin_sphere(ByVal x As Single, ByVal y As Single, ByVal z As Single, ByVal taille As Single, ByVal code_couleur As Integer, Optional ByVal Indice_barre As Integer = -1, Optional ByVal noeud As Integer = -1)

        Dim i, j As Integer
        Dim offset1, offset2, teta As Single

        For j = -3 To 4
            offset1 = (j - 1) * taille / 4
            offset2 = j * taille / 4
            For i = 0 To 35
                teta = 10 * i * RAD
                point1.X = x + Math.Sqrt(taille ^ 2 - offset1 ^ 2) * Math.Cos(teta)
                point1.Y = y + Math.Sqrt(taille ^ 2 - offset1 ^ 2) * Math.Sin(teta)
                point1.Z = z + offset1
                point3.X = x + Math.Sqrt(taille ^ 2 - offset2 ^ 2) * Math.Cos(teta)
                point3.Y = y + Math.Sqrt(taille ^ 2 - offset2 ^ 2) * Math.Sin(teta)
                point3.Z = z + offset2
                teta = 10 * (i + 1) * RAD
                point2.X = x + Math.Sqrt(taille ^ 2 - offset1 ^ 2) * Math.Cos(teta)
                point2.Y = y + Math.Sqrt(taille ^ 2 - offset1 ^ 2) * Math.Sin(teta)
                point2.Z = z + offset1
                point4.X = x + Math.Sqrt(taille ^ 2 - offset2 ^ 2) * Math.Cos(teta)
                point4.Y = y + Math.Sqrt(taille ^ 2 - offset2 ^ 2) * Math.Sin(teta)
                point4.Z = z + offset2
                dessin_plaque(code_couleur, False, Indice_barre, noeud)
            Next
        Next
    End Sub
    ''' <summary>
    ''' Emits the quad point1..point4 as triangles (1, 2, 3) and (3, 4, 2). When ligne_rouge is set,
    ''' it also draws the four outer edges 1-3, 2-4, 1-2 and 3-4 in couleur_bord. With Indice_Barre
    ''' given, it runs the picking test and the selection tint; noeud ties the quad to a node of
    ''' that bar.
    ''' </summary>
    Private Sub dessin_plaque(ByVal code_couleur As Integer, ByVal ligne_rouge As Boolean, Optional ByVal Indice_Barre As Integer = -1, Optional ByVal noeud As Integer = -1)
        Dim new_code_couleur As Integer
        Dim couleur_bord As Drawing.Color
        couleur_bord = Color.Black
        new_code_couleur = code_couleur
        Dim PickedStruct As struct_List_Selection
        ' Picking runs only while Check_Picking_Barre is set and a bar is given. OrElse stops at
        ' the first triangle hit, so Distance comes from that triangle. Every hit quad adds its
        ' own entry, so one bar can appear many times in Selection_Picking_Barre.
        If Check_Picking_Barre And Indice_Barre <> -1 Then
            If Picking(mMousePictureBox_X, mMousePictureBox_Y, point1, point2, point3, PickedStruct.Distance) OrElse _
               Picking(mMousePictureBox_X, mMousePictureBox_Y, point3, point4, point2, PickedStruct.Distance) Then


                ' PickedStruct.Distance was filled ByRef by the Picking call that succeeded.
                PickedStruct.Index = données_barres(Indice_Barre).Numero
                Selection_Picking_Barre.Add(PickedStruct)

                picking_barre_reussi = True
                'Sert à sélectionner le noeud pour la définition des assemblages
                Noeud_Selectionne = noeud
                ' A quad tagged with a node opens the Assemblages form on that node. SelectedIndex
                ' takes noeud - 1, so node 1 selects the first entry.
                If noeud <> -1 Then
                    barre_assemblage_encours = données_barres(Indice_Barre).Numero
                    Assemblages.Show()
                    Assemblages.noeud.SelectedIndex = noeud - 1
                End If
            End If
        End If
        ' Any bar whose Numero is in SelectionMultiple_Barre is blended 84% toward cyan by
        ' Color_Fusion. The bar and node matching Barre_Selectionnee and Noeud_Selectionne get the
        ' same tint plus a red outline. With noeud at -1, this matches whenever Noeud_Selectionne
        ' is also -1.
        If Indice_Barre <> -1 Then
            If SelectionMultiple_Barre.Count > 0 Then
                For i As Integer = 0 To SelectionMultiple_Barre.Count - 1
                    'Recherche de l'index pour savoir si cette barre est sélectionnée
                    If données_barres(Indice_Barre).Numero = SelectionMultiple_Barre(i).Index Then
                        new_code_couleur = Color_Fusion(Color.FromArgb(code_couleur), Color.Cyan, 84).ToArgb
                    End If
                Next
            End If
            If données_barres(Indice_Barre).Numero = Barre_Selectionnee And Noeud_Selectionne = noeud Then
                'Sélection des noeuds
                couleur_bord = Color.Red
                new_code_couleur = Color_Fusion(Color.FromArgb(code_couleur), Color.Cyan, 84).ToArgb
            End If
        End If

        Dessin_triangle(point1, point2, point3, new_code_couleur)
        Dessin_triangle(point3, point4, point2, new_code_couleur)
        If ligne_rouge Then
            Dessin_barre(point1, point3, couleur_bord.ToArgb)
            Dessin_barre(point2, point4, couleur_bord.ToArgb)
            Dessin_barre(point1, point2, couleur_bord.ToArgb)
            Dessin_barre(point3, point4, couleur_bord.ToArgb)
        End If

    End Sub

    ''' <summary>
    ''' Writes into vx, vy and vz a unit vector perpendicular to the unit axis (ux, uy, uz), turned
    ''' by teta around it. For a non-vertical axis, teta = 0 gives the horizontal perpendicular
    ''' (-uy, ux, 0) / √(ux² + uy²). For example, u = (1, 0, 0) gives (0, 1, 0) at 0° and (0, 0, 1)
    ''' at 90°. A vertical axis (ux = uy = 0) uses (sin teta, cos teta, 0) instead, avoiding a zero
    ''' division.
    ''' </summary>
    Private Sub calcul_repere_local(ByVal ux As Single, ByVal uy As Single, ByVal uz As Single, ByVal teta As Single)

        Dim vxu, vyu As Single                  'composante du vecteur vu dans le repère uvw

        If ux = 0 And uy = 0 Then
            vx = Math.Sin(teta)
            vy = Math.Cos(teta)
            vz = 0
        Else
            vxu = -uy / Math.Sqrt((ux ^ 2 + uy ^ 2))
            vyu = ux / Math.Sqrt((ux ^ 2 + uy ^ 2))
            vx = vxu * Math.Cos(teta) - Math.Sin(teta) * uz * vyu
            vy = vxu * Math.Sin(teta) * uz + vyu * Math.Cos(teta)
            vz = Math.Sin(teta) * Math.Sqrt((ux ^ 2 + uy ^ 2))
        End If


    End Sub

    ''' <summary>
    ''' numero_chargement chooses what is drawn. A value from 1 to nombre_charges is an elementary
    ''' load; a larger value is combination row numero_chargement - nombre_charges; 0 or less draws
    ''' nothing. A caption 10 px from the left and 40 px above the viewport bottom shows the number
    ''' and name. For example, with 5 loads, 7 shows combination row 2.
    ''' </summary>
    Sub affichage_chargement()

        If numero_chargement > 0 And numero_chargement <= nombre_charges Then
            Ecriture("Chargement n° " & Str(données_charges(numero_chargement).Numero) & " : " & données_charges(numero_chargement).Nom, 10, DirectX9.Viewport.Height - 40, System.Drawing.Color.Black, Graphique.eEcritureType.Info)
            affichage_chargement_elementaire(numero_chargement)
        End If
        If numero_chargement > nombre_charges Then
            ' Column 2 holds the name; when that cell is Nothing, the caption ends after the
            ' colon.
            If Not données_combis(numero_chargement - nombre_charges, 2) Is Nothing Then
                Ecriture("Combinaison n° " & Str(données_combis(numero_chargement - nombre_charges, 1)) & " : " & données_combis(numero_chargement - nombre_charges, 2).ToString, 10, DirectX9.Viewport.Height - 40, System.Drawing.Color.Black, Graphique.eEcritureType.Info)
            Else
                Ecriture("Combinaison n° " & Str(données_combis(numero_chargement - nombre_charges, 1)) & " : ", 10, DirectX9.Viewport.Height - 40, System.Drawing.Color.Black, Graphique.eEcritureType.Info)
            End If
            affichage_combinaison(numero_chargement)
        End If
    End Sub

    ''' <summary>
    ''' Reads combination row numero - nombre_charges from column 3 onward as pairs of (member
    ''' number, factor), stepping by two. Each member is first looked up among the loads by Numero
    ''' and drawn at factor * coef, a zero factor skipping it. Otherwise it is looked up among
    ''' earlier combination rows and drawn recursively. Any exception, such as a non-numeric cell,
    ''' ends the Try and stops drawing the remaining pairs.
    ''' </summary>
    Private Sub affichage_combinaison(ByVal numero As Integer, Optional ByVal coef As Double = 1)

        Dim i, j As Integer
        Dim ponderation As Double
        i = 3
        Try
            Do While i <= nombre_colonnes_dans_combis - 1
                ' An empty cell is skipped, but i still advances by two.
                If CStr(données_combis(numero - nombre_charges, i)) <> "" Then
                    j = 1
                    While j <= nombre_charges 'boucle pour trouver le type (chargement ou combinaison) de la colonne i
                        If données_charges(j).Numero = CInt(données_combis(numero - nombre_charges, i)) Then 'si c'est un chargement
                            ponderation = CDbl(données_combis(numero - nombre_charges, i + 1))
                            If ponderation <> 0 Then affichage_chargement_elementaire(j, ponderation * coef)
                            Exit While
                        End If
                        j = j + 1
                    End While
                    ' j leaves the load loop at nombre_charges + 1, so the combination search
                    ' starts at row 1 and stops before this combination's own row.
                    If j > nombre_charges Then 'donc ici sans passer par charge
                        ' Compares column 1, the combination number, of each earlier row with the
                        ' number referenced in column i.
                        Do While Not (CInt(données_combis(numero - nombre_charges, i)) = CInt(données_combis(j - nombre_charges, 1))) And j < numero
                            j = j + 1
                        Loop
                        ' Nested factors multiply. Example: this combination holds combination
                        ' 5 at 1.5, and 5 holds load 1 at 1.0, so load 1 is drawn at 1.5 times
                        ' coef. A number that no earlier combination holds stops the search at
                        ' this one, and is skipped rather than drawn as this combination again.
                        If j < numero Then affichage_combinaison(j, coef * CDbl(données_combis(numero - nombre_charges, i + 1)))  'appel récursif
                    End If
                End If
                i = i + 2
            Loop
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Screen text: the pixel position is passed as a vector with Z = 0, together with an identity
    ''' matrix, whereas 3D labels pass matrice_World.
    ''' </summary>
    Sub Ecriture(ByVal texte As String, ByVal Position_X As Integer, ByVal Position_Y As Integer, ByVal couleur As System.Drawing.Color, ByVal eType As Graphique.eEcritureType)
        Graphique.ecriture_etiquette(texte, New Vector3(Position_X, Position_Y, 0), couleur, Matrix.Identity, eType)
    End Sub


    ''' <summary>
    ''' Draws load numero at every location listed in row numero of localisation, reading from
    ''' column 1 until an entry is 0; a Try ends the loop on any exception. Nodal loads draw force
    ''' arrows and moment arcs at nodes, and line loads draw nine arrows along each bar. ponderation
    ''' scales every value that is drawn and labelled.
    ''' </summary>
    Sub affichage_chargement_elementaire(ByVal numero As Integer, Optional ByVal ponderation As Double = 1)

        Dim r, i, j As Integer
        Dim x_noeud, y_noeud, z_noeud As Single
        Dim teta1, teta2 As Single
        If données_charges(numero).Type = "Nodal" Then
            i = 1
            Try
                Do While localisation(numero, i) <> 0
                    j = 1
                    ' Locations are Numero values, so each one is turned into an index j by a
                    ' linear search over données_noeuds.
                    Do While j <= nombre_noeuds And Not (données_noeuds(j).Numero = localisation(numero, i))
                        j = j + 1
                    Loop
                    x_noeud = données_noeuds(j).CoordX
                    y_noeud = données_noeuds(j).CoordY
                    z_noeud = données_noeuds(j).CoordZ
                    ' Node forces use global axes; the position argument 0 is not read for
                    ' "global".
                    dessin_effort(x_noeud, y_noeud, z_noeud, numero, taille_chargement, diametre_chargement, couleur_forces.ToArgb, "global", 0, True, ponderation)
                    Dim MX, MY, MZ As Double
                    Dim pos_text As Vector3
                    MX = ponderation * données_charges(numero).MX
                    MY = ponderation * données_charges(numero).MY
                    MZ = ponderation * données_charges(numero).MZ
                    ' Each nonzero moment is drawn as 9 small cylinders in 20° steps, a half
                    ' circle of diameter taille_chargement around the node in the plane normal to
                    ' the moment's axis: MX in YZ, MY in XZ, MZ in XY. The sign decides which end
                    ' of the arc gets the cone and label. For example, r = 8 gives teta1 = 160°
                    ' and teta2 = 180°, so the last segment ends at -taille_chargement/2 on the
                    ' first in-plane axis.
                    For r = 0 To 8
                        teta1 = 20 * r * RAD
                        teta2 = 20 * (r + 1) * RAD
                        If MX <> 0 Then
                            'dessin du cylindre horizontal 
                            Dessin_cylindre(x_noeud, y_noeud + taille_chargement / 2 * Math.Cos(teta1), z_noeud + taille_chargement / 2 * Math.Sin(teta1), _
                                            x_noeud, y_noeud + taille_chargement / 2 * Math.Cos(teta2), z_noeud + taille_chargement / 2 * Math.Sin(teta2), _
                                            diametre_chargement, couleur_moments.ToArgb)
                        End If
                        If MY <> 0 Then
                            'dessin du cylindre vertical
                            Dessin_cylindre(x_noeud + taille_chargement / 2 * Math.Cos(teta1), y_noeud, z_noeud + taille_chargement / 2 * Math.Sin(teta1), _
                                                x_noeud + taille_chargement / 2 * Math.Cos(teta2), y_noeud, z_noeud + taille_chargement / 2 * Math.Sin(teta2), _
                                                diametre_chargement, couleur_moments.ToArgb)
                        End If
                        If MZ <> 0 Then
                            'dessin du cylindre vertical
                            Dessin_cylindre(x_noeud + taille_chargement / 2 * Math.Cos(teta1), y_noeud + taille_chargement / 2 * Math.Sin(teta1), z_noeud, _
                                                x_noeud + taille_chargement / 2 * Math.Cos(teta2), y_noeud + taille_chargement / 2 * Math.Sin(teta2), z_noeud, _
                                                diametre_chargement, couleur_moments.ToArgb)
                        End If
                        If MX < 0 Then
                            dessin_cone(x_noeud, y_noeud + taille_chargement / 2, z_noeud, x_noeud, y_noeud + taille_chargement / 2, z_noeud - 4 * diametre_chargement, 4 * diametre_chargement, couleur_moments.ToArgb)
                            pos_text.X = x_noeud : pos_text.Y = y_noeud + taille_chargement / 2 : pos_text.Z = z_noeud - 4 * diametre_chargement
                            If etiquette_chargements Then Global.Garsavik.My.MyProject.Forms.Graphique.ecriture_etiquette("MX = " & MX.ToString & " N.m", pos_text, couleur_moments, matrice_World, Graphique.eEcritureType.moment)
                        End If
                        If MX > 0 Then
                            dessin_cone(x_noeud, y_noeud - taille_chargement / 2, z_noeud, x_noeud, y_noeud - taille_chargement / 2, z_noeud - 4 * diametre_chargement, 4 * diametre_chargement, couleur_moments.ToArgb)
                            pos_text.X = x_noeud : pos_text.Y = y_noeud - taille_chargement / 2 : pos_text.Z = z_noeud - 4 * diametre_chargement
                            If etiquette_chargements Then Global.Garsavik.My.MyProject.Forms.Graphique.ecriture_etiquette("MX = " & MX.ToString & " N.m", pos_text, couleur_moments, matrice_World, Graphique.eEcritureType.moment)
                        End If

                        If MY > 0 Then
                            dessin_cone(x_noeud + taille_chargement / 2, y_noeud, z_noeud, x_noeud + taille_chargement / 2, y_noeud, z_noeud - 4 * diametre_chargement, 4 * diametre_chargement, couleur_moments.ToArgb)
                            pos_text.X = x_noeud + taille_chargement / 2 : pos_text.Y = y_noeud : pos_text.Z = z_noeud - 4 * diametre_chargement
                            If etiquette_chargements Then Global.Garsavik.My.MyProject.Forms.Graphique.ecriture_etiquette("MY = " & MY.ToString & " N.m", pos_text, couleur_moments, matrice_World, Graphique.eEcritureType.moment)
                        End If
                        If MY < 0 Then
                            dessin_cone(x_noeud - taille_chargement / 2, y_noeud, z_noeud, x_noeud - taille_chargement / 2, y_noeud, z_noeud - 4 * diametre_chargement, 4 * diametre_chargement, couleur_moments.ToArgb)
                            pos_text.X = x_noeud - taille_chargement / 2 : pos_text.Y = y_noeud : pos_text.Z = z_noeud - 4 * diametre_chargement
                            If etiquette_chargements Then Global.Garsavik.My.MyProject.Forms.Graphique.ecriture_etiquette("MY = " & MY.ToString & " N.m", pos_text, couleur_moments, matrice_World, Graphique.eEcritureType.moment)
                        End If

                        If MZ > 0 Then
                            dessin_cone(x_noeud - taille_chargement / 2, y_noeud, z_noeud, x_noeud - taille_chargement / 2, y_noeud - 4 * diametre_chargement, z_noeud, 4 * diametre_chargement, couleur_moments.ToArgb)
                            pos_text.X = x_noeud - taille_chargement / 2 : pos_text.Y = y_noeud - 4 * diametre_chargement : pos_text.Z = z_noeud
                            If etiquette_chargements Then Global.Garsavik.My.MyProject.Forms.Graphique.ecriture_etiquette("MZ = " & MZ.ToString & " N.m", pos_text, couleur_moments, matrice_World, Graphique.eEcritureType.moment)
                        End If
                        If MZ < 0 Then
                            dessin_cone(x_noeud + taille_chargement / 2, y_noeud, z_noeud, x_noeud + taille_chargement / 2, y_noeud - 4 * diametre_chargement, z_noeud, 4 * diametre_chargement, couleur_moments.ToArgb)
                            pos_text.X = x_noeud + taille_chargement / 2 : pos_text.Y = y_noeud - 4 * diametre_chargement : pos_text.Z = z_noeud
                            If etiquette_chargements Then Global.Garsavik.My.MyProject.Forms.Graphique.ecriture_etiquette("MZ = " & MZ.ToString & " N.m", pos_text, couleur_moments, matrice_World, Graphique.eEcritureType.moment)
                        End If
                    Next r
                    i = i + 1
                Loop
            Catch
            End Try
        End If

        ' r / 8 is a floating division, so r = 0 to 8 places nine evenly spaced arrows from node1
        ' to node2 inclusive, with r = 4 at the midpoint. Only that middle arrow is labelled.
        ' Arrows use a third of the load diameter, and "Linéique local" uses bar j's own axes.
        If données_charges(numero).Type = "Linéique" Or données_charges(numero).Type = "Linéique local" Then
            i = 1
            Try
                Do While localisation(numero, i) <> 0
                    j = 1
                    Do While j <= nombre_barres And Not (données_barres(j).Numero = localisation(numero, i))
                        j = j + 1
                    Loop
                    ' Sets noeud1 and noeud2, read in the loop below, for bar j.
                    Solveur.récupération_noeuds_barre(j)
                    For r = 0 To 8
                        x_noeud = données_noeuds(noeud1).CoordX + r / 8 * (données_noeuds(noeud2).CoordX - données_noeuds(noeud1).CoordX)
                        y_noeud = données_noeuds(noeud1).CoordY + (r) / 8 * (données_noeuds(noeud2).CoordY - données_noeuds(noeud1).CoordY)
                        z_noeud = données_noeuds(noeud1).CoordZ + (r) / 8 * (données_noeuds(noeud2).CoordZ - données_noeuds(noeud1).CoordZ)
                        If données_charges(numero).Type = "Linéique" And r <> 4 Then
                            dessin_effort(x_noeud, y_noeud, z_noeud, numero, taille_chargement, diametre_chargement / 3, couleur_lineique.ToArgb, "global", 0, False, ponderation)
                        End If
                        If données_charges(numero).Type = "Linéique" And r = 4 Then
                            dessin_effort(x_noeud, y_noeud, z_noeud, numero, taille_chargement, diametre_chargement / 3, couleur_lineique.ToArgb, "global", 0, True, ponderation)
                        End If
                        If données_charges(numero).Type = "Linéique local" And r <> 4 Then
                            dessin_effort(x_noeud, y_noeud, z_noeud, numero, taille_chargement, diametre_chargement / 3, couleur_lineique.ToArgb, "local", j, False, ponderation)
                        End If
                        If données_charges(numero).Type = "Linéique local" And r = 4 Then
                            dessin_effort(x_noeud, y_noeud, z_noeud, numero, taille_chargement, diametre_chargement / 3, couleur_lineique.ToArgb, "local", j, True, ponderation)
                        End If
                    Next r
                    i = i + 1
                Loop
            Catch
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Tests whether the mouse ray crosses the triangle. On a hit, it sets distance to the value
    ''' Geometry.IntersectTri reports and returns True; otherwise it returns the default False and
    ''' leaves distance unchanged. The ray joins the pixel unprojected at depth 0 and at depth
    ''' 100000 through the current projection, camera and world matrices.
    ''' </summary>
    Private Function Picking(ByVal mouse_X As Integer, ByVal mouse_Y As Integer, ByVal vert0 As Vector3, ByVal vert1 As Vector3, ByVal vert2 As Vector3, ByRef distance As Single) As Boolean

        Dim start, toDest As Vector3

        ' Obtient l'information sur la position de la souris
        start.X = mouse_X
        start.Y = mouse_Y
        start.Z = 0.0F
        ' convertit la position de la souris en mode 3D
        Dim view As Microsoft.DirectX.Matrix = matrice_Camera
        Dim proj As Microsoft.DirectX.Matrix = matrice_Projection
        Dim world As Microsoft.DirectX.Matrix = matrice_World

        start = Vector3.Unproject(start, DirectX9.Viewport, proj, view, world)
        toDest.X = mouse_X
        toDest.Y = mouse_Y
        toDest.Z = 100000.0F
        toDest = Vector3.Unproject(toDest, DirectX9.Viewport, proj, view, world)

        ' The vertices are in model axes, before the (x, z, y) swap done by Dessin_triangle.
        ' Negating Y and then rotating -90° about X reproduces that swap: with an identity world,
        ' (1, 2, 3) becomes (1, -2, 3) and then (1, 3, 2). The rotation is multiplied after
        ' matrice_World.
        Dim revInvYAxis As Matrix = Matrix.Identity
        revInvYAxis.RotateX(Geometry.DegreeToRadian(-90))

        world = Matrix.Multiply(world, revInvYAxis)

        vert0.Y *= -1
        vert1.Y *= -1
        vert2.Y *= -1

        vert0.TransformCoordinate(world)
        vert1.TransformCoordinate(world)
        vert2.TransformCoordinate(world)

        Dim IntInfo As IntersectInformation
        If Geometry.IntersectTri(vert0, vert1, vert2, start, toDest, IntInfo) Then
            distance = IntInfo.Dist
            Return True
        End If
    End Function

    ''' <summary>
    ''' Returns the point where the mouse ray, built as in Picking, meets the plane through the
    ''' three given points.
    ''' </summary>
    Public Function Picking_Line(ByVal mouse_X As Integer, ByVal mouse_Y As Integer, ByVal plan_point0 As Vector3, ByVal plan_point1 As Vector3, ByVal plan_point2 As Vector3) As Vector3
        Dim start, toDest As Vector3

        start.X = mouse_X
        start.Y = mouse_Y
        start.Z = 0.0F
        start = Vector3.Unproject(start, DirectX9.Viewport, matrice_Projection, matrice_Camera, matrice_World)

        toDest.X = mouse_X
        toDest.Y = mouse_Y
        toDest.Z = 100000.0F
        toDest = Vector3.Unproject(toDest, DirectX9.Viewport, matrice_Projection, matrice_Camera, matrice_World)

        Dim Plan As Plane = Plane.FromPoints(plan_point0, plan_point1, plan_point2)
        Picking_Line = Plane.IntersectLine(Plan, start, toDest)

    End Function
    ''' <summary>
    ''' The test includes all four edges. For example, rect (10, 20, 100, 30) accepts x from 10 to
    ''' 110 and y from 20 to 50. Outside that, it returns the default False.
    ''' </summary>
    Public Function Picking_Etiquette(ByVal mouse_X As Integer, ByVal mouse_Y As Integer, ByVal rect As Drawing.Rectangle) As Boolean
        If mouse_X >= rect.X And mouse_X <= (rect.X + rect.Width) And mouse_Y >= rect.Y And mouse_Y <= (rect.Y + rect.Height) Then
            Return True
        End If
    End Function

    ''' <summary>
    ''' Value, clamped to 0..100, is the percentage of Color2 in R, G and B, while for alpha Value
    ''' weighs Color1's alpha. For example, red (255, 0, 0) blended with cyan at 84 gives R = 16 *
    ''' 255 / 100 ≈ 41 and G = B = 84 * 255 / 100 ≈ 214. Two opaque colours keep alpha 255, and CInt
    ''' rounds to the nearest integer.
    ''' </summary>
    Public Function Color_Fusion(ByVal Color1 As Drawing.Color, ByVal Color2 As Drawing.Color, ByVal Value As Single) As Drawing.Color
        If Value < 0 Then Value = 0
        If Value > 100 Then Value = 100
        Return System.Drawing.Color.FromArgb(CInt((CSng((((100 - Value) * Color2.A) + (Color1.A * Value)) / 100))), _
                                             CInt((CSng((((100 - Value) * Color1.R) + (Color2.R * Value)) / 100))), _
                                             CInt((CSng((((100 - Value) * Color1.G) + (Color2.G * Value)) / 100))), _
                                             CInt((CSng((((100 - Value) * Color1.B) + (Color2.B * Value)) / 100))))
    End Function

    ''' <summary>
    ''' Every triangle vertex passes through here. The parameters hide the module corners, so the
    ''' caller's point fields are only read.
    ''' </summary>
    Private Sub Dessin_triangle(ByVal point1 As Vector3, ByVal point2 As Vector3, ByVal point3 As Vector3, ByVal code_couleur As Integer)

        'Dans directX, l'axe Z est vertical tandis que pour le calcul, l'axe Y en vertical donc les changements sont 
        'répercutés sur notre dessin3D et c'est à intégrer lors de l'utilisation du dessin de triangle

        myTriangle(0).Position = New Vector3(point1.X, point1.Z, point1.Y)
        myTriangle(1).Position = New Vector3(point2.X, point2.Z, point2.Y)
        myTriangle(2).Position = New Vector3(point3.X, point3.Z, point3.Y)

        myTriangle(0).Color = code_couleur
        myTriangle(1).Color = code_couleur
        myTriangle(2).Color = code_couleur
        TriangleArray_Add_ArrayPoint(myTriangle)
    End Sub
    ''' <summary>
    ''' Creates each list only when it is Nothing, so calling it again keeps the current content. It
    ''' must run before any drawing routine, because those add to the lists without checking.
    ''' </summary>
    Sub Graphique_Array_Init()
        If Triangle_Array Is Nothing Then Triangle_Array = New List(Of CustomVertex.PositionColored)
        If Line_Array Is Nothing Then Line_Array = New List(Of CustomVertex.PositionColored)
        If SelectionMultiple_Noeud Is Nothing Then SelectionMultiple_Noeud = New List(Of struct_List_Selection)
        If SelectionMultiple_Barre Is Nothing Then SelectionMultiple_Barre = New List(Of struct_List_Selection)
        If Ecriture_Array Is Nothing Then Ecriture_Array = New List(Of struct_Ecriture)
        If Selection_Picking_Barre Is Nothing Then Selection_Picking_Barre = New List(Of struct_List_Selection)
        If Etiquette_listSelection Is Nothing Then Etiquette_listSelection = New List(Of struct_Ecriture)
        If Triangle_Repere Is Nothing Then Triangle_Repere = New List(Of CustomVertex.PositionColored)
    End Sub

    ''' <summary>
    ''' Empties the lists through Efface_Rendu3D, then clears and releases each one;
    ''' Graphique_Array_Init has to run again before the next draw.
    ''' </summary>
    Sub Graphique_Array_Destroy()
        Efface_Rendu3D()
        If Not Triangle_Array Is Nothing Then
            Triangle_Array.Clear()
            Triangle_Array = Nothing
        End If
        If Not Line_Array Is Nothing Then
            Line_Array.Clear()
            Line_Array = Nothing
        End If
        If Not Ecriture_Array Is Nothing Then
            Ecriture_Array.Clear()
            Ecriture_Array = Nothing
        End If
        If Not Selection_Picking_Barre Is Nothing Then
            Selection_Picking_Barre.Clear()
            Selection_Picking_Barre = Nothing
        End If
        If Not Etiquette_listSelection Is Nothing Then
            Etiquette_listSelection.Clear()
            Etiquette_listSelection = Nothing
        End If
        If Not SelectionMultiple_Noeud Is Nothing Then
            SelectionMultiple_Noeud.Clear()
            SelectionMultiple_Noeud = Nothing
        End If
        If Not SelectionMultiple_Barre Is Nothing Then
            SelectionMultiple_Barre.Clear()
            SelectionMultiple_Barre = Nothing
        End If
        If Not Triangle_Repere Is Nothing Then
            Triangle_Repere.Clear()
            Triangle_Repere = Nothing
        End If
    End Sub
    ''' <summary>
    ''' After a draw, the Build flag is True. The first add then either returns at once when
    ''' Graphique.Need_Update is False, keeping the drawn scene, or clears the list and starts anew.
    ''' Setting the flag to False lets the rest of that rebuild append. For example, a frame with no
    ''' update request adds nothing, and TriangleArray_Draw reuses Triangle_Vertices.
    ''' </summary>
    Private Sub TriangleArray_Add_ArrayPoint(ByRef Point() As CustomVertex.PositionColored)
        'Ajouter des points au tableau , En 3D, ajouter un point en cours de tracer la longueur d'un triangle trace tous les triangles en mode DrawUserPrimitives
        If Triangle_Array_Build Then
            If Not Graphique.Need_Update Then Return
            TriangleArray_Clear()
        End If
        Triangle_Array_Build = False

        Triangle_Array.AddRange(Point)
    End Sub
    ''' <summary>
    ''' Gives all three vertices of each triangle the same flat normal from GetTriangeNormal. The
    ''' bound Length - 3 with step 3 leaves any trailing partial triangle untouched: for 7 vertices,
    ''' i takes 0 and 3, and vertex 6 keeps its normal.
    ''' </summary>
    Private Sub Compute_AllTriangleNormal(ByRef tri_vert() As CustomVertex.PositionNormalColored)
        'Calcul de la normale à chaque triangle à appliquer une normale sur chaque vertex en meme temps pour eviter la lumiere qui disparait lorsque les vertices sont proches
        Dim vNormal As Vector3
        Dim i As Integer
        For i = 0 To tri_vert.Length - 3 Step 3 ' (car 3 points par triangle) cette boucle calcule les normales pour tous les vertices

            vNormal = GetTriangeNormal(tri_vert(i).Position, tri_vert(i + 1).Position, tri_vert(i + 2).Position) 'on calcule la normale du premier triangle grace a 3 des vertex
            tri_vert(i).Normal = vNormal ' on remplit le tableau de normales en memorisant les 3 normales pour un triangle , les "i" sont les indices des vertices et les "TriangleNormals" les normales
            tri_vert(i + 1).Normal = vNormal '' Calcule la normale pour les 3 vertex du premier triangle
            tri_vert(i + 2).Normal = vNormal
        Next

    End Sub

    ''' <summary>
    ''' Copies the list to Triangle_Vertices only on the first draw after a build, then marks it
    ''' built so that later draws reuse the copy. ReDim with Count as upper bound leaves one unused
    ''' trailing element, and (Length - 1) / 3 gives back Count / 3 triangles. For example, 12
    ''' vertices give an array of 13 and 4 triangles.
    ''' </summary>
    Friend Sub TriangleArray_Draw()
        If Not Triangle_Array_Build Then
            ReDim Triangle_Vertices(Triangle_Array.Count)
            Triangle_Array.CopyTo(Triangle_Vertices)
        End If
        Triangle_Array_Build = True
        Dim Nb_Vertice As Integer = ((Triangle_Vertices.Length - 1) / 3)
        Dim Myvertexformat As VertexFormats
        Myvertexformat = VertexFormats.Position Or VertexFormats.Diffuse
        DirectX9.VertexFormat = Myvertexformat
        DirectX9.DrawUserPrimitives(PrimitiveType.TriangleList, Nb_Vertice, Triangle_Vertices)
    End Sub

    Private Sub TriangleArray_Clear()
        Triangle_Array.Clear()
    End Sub
    ''' <summary>
    ''' The normal follows (v2 - v1) × (v3 - v1). For (0, 0, 0), (1, 0, 0), (0, 1, 0) it is (0, 0,
    ''' 1), so swapping two vertices flips it.
    ''' </summary>
    Public Function GetTriangeNormal(ByVal vVertex1 As Vector3, ByVal vVertex2 As Vector3, ByVal vVertex3 As Vector3) As Vector3
        Dim vVector1 As Vector3 = Vector3.Subtract(vVertex2, vVertex1) 'Calcul des vecteurs dans le triangle 
        Dim vVector2 As Vector3 = Vector3.Subtract(vVertex3, vVertex1) 'Calcul des vecteurs dans le triangle
        Dim vNormal As Vector3 = Vector3.Cross(vVector1, vVector2) 'On calcule le produit vectoriel des 2 vecteurs provenant du triangle
        vNormal = Vector3.Normalize(vNormal) 'On calcule le produit normal de ces vecteurs
        Return vNormal

    End Function

    ''' <summary>
    ''' Both overloads emit one segment with the same (x, z, y) swap as Dessin_triangle, through the
    ''' shared myLine buffer.
    ''' </summary>
    Public Sub Dessin_barre(ByVal x1 As Single, ByVal y1 As Single, ByVal z1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByVal z2 As Single, ByVal code_couleur As Integer)
        myLine(0).Position = New Vector3(x1, z1, y1)
        myLine(1).Position = New Vector3(x2, z2, y2)
        myLine(0).Color = code_couleur
        myLine(1).Color = code_couleur
        LineArray_Add_ArrayPoint(myLine)
    End Sub

    Public Sub Dessin_barre(ByVal point1 As Vector3, ByVal point2 As Vector3, ByVal code_couleur As Integer)
        myLine(0).Position = New Vector3(point1.X, point1.Z, point1.Y)
        myLine(1).Position = New Vector3(point2.X, point2.Z, point2.Y)
        myLine(0).Color = code_couleur
        myLine(1).Color = code_couleur
        LineArray_Add_ArrayPoint(myLine)
    End Sub
    ''' <summary>
    ''' Follows the same build rules as the triangles. Each kept vertex also grows BoundingCube in
    ''' swapped axes, and Graphique.Check_DistanceCam runs after every segment. A segment dropped by
    ''' the early return touches neither. BoundingCube is not cleared here, so it keeps growing
    ''' across rebuilds.
    ''' </summary>
    Private Sub LineArray_Add_ArrayPoint(ByRef Point() As CustomVertex.PositionColored)
        If Line_Array_Build Then
            If Not Graphique.Need_Update Then Return
            LineArray_Clear()
        End If
        Line_Array_Build = False

        Line_Array.AddRange(Point)
        For i As Integer = 0 To Point.Length - 1
            BoundingCube.Analyse(Point(i).Position)
        Next
        Graphique.Check_DistanceCam() 'Défini la distance de la camera en fonction de l'objet le plus grand
    End Sub

    Friend Sub LineArray_Draw()
        Dim Nb_Vertice As Integer

        If Not Line_Array_Build Then
            ReDim Line_Vertices(Line_Array.Count)
            Line_Array.CopyTo(Line_Vertices)
        End If
        Line_Array_Build = True

        ' Count / 2 segments: for example, 10 vertices give an array of 11 and 5 lines.
        Nb_Vertice = (Line_Vertices.Length - 1) / 2
        DirectX9.VertexFormat = VertexFormats.Position Or VertexFormats.Diffuse

        DirectX9.DrawUserPrimitives(PrimitiveType.LineList, Nb_Vertice, Line_Vertices)
        ' dans ce cas on dessine ligne par ligne
    End Sub

    Private Sub LineArray_Clear()
        Line_Array.Clear()
    End Sub

    Friend Sub Clear_Selection_Barre()
        If SelectionMultiple_Barre Is Nothing Then Exit Sub
        SelectionMultiple_Barre.Clear()
    End Sub
    ''' <summary>
    ''' Toggles the bar. A Numero already listed is removed and the routine returns; otherwise it is
    ''' appended with Distance 0. For example, calling it twice with bar 7 leaves the list as it
    ''' was.
    ''' </summary>
    Friend Sub AddTo_Selection_Barre(ByVal Numero_Barre As Integer)
        Dim struct_barre As struct_List_Selection

        If SelectionMultiple_Barre.Count > 0 Then
            For i As Integer = 0 To SelectionMultiple_Barre.Count - 1
                'Recherche de l'index pour éliminer la barre
                If SelectionMultiple_Barre.Item(i).Index = Numero_Barre Then
                    SelectionMultiple_Barre.RemoveAt(i)
                    Exit Sub
                End If
            Next
        End If
        'Ajout de la barre car non présent
        struct_barre.Index = Numero_Barre
        SelectionMultiple_Barre.Add(struct_barre)
    End Sub
    Friend Sub Clear_Selection_Noeud()
        If SelectionMultiple_Noeud Is Nothing Then Exit Sub
        SelectionMultiple_Noeud.Clear()
    End Sub
    ''' <summary>
    ''' Applies the same toggle to nodes. Insertion order is kept, and Lier_Selection uses that
    ''' order for the chain.
    ''' </summary>
    Friend Sub AddTo_Selection_Noeud(ByVal Numero_Noeud As Integer)
        Dim struct_noeud As struct_List_Selection

        If SelectionMultiple_Noeud.Count > 0 Then
            For i As Integer = 0 To SelectionMultiple_Noeud.Count - 1
                If SelectionMultiple_Noeud.Item(i).Index = Numero_Noeud Then
                    SelectionMultiple_Noeud.RemoveAt(i)
                    Exit Sub
                End If
            Next
        End If
        struct_noeud.Index = Numero_Noeud
        SelectionMultiple_Noeud.Add(struct_noeud)
    End Sub
    ''' <summary>
    ''' Also resets the single bar, its index and the selected node label to -1.
    ''' </summary>
    Friend Sub Efface_Selection()
        'Efface la sélection grace au menu clique-droit
        If Not SelectionMultiple_Barre Is Nothing Then SelectionMultiple_Barre.Clear()
        If Not SelectionMultiple_Noeud Is Nothing Then SelectionMultiple_Noeud.Clear()
        Barre_Selectionnee = -1
        Barre_Selectionnee_Index = -1
        Etiquette_Noeud_Selectionne = -1
    End Sub
    ''' <summary>
    ''' Needs at least two selected nodes, and adds one bar between each consecutive pair in
    ''' selection order. For example, nodes 4, 7 and 9 give bars 4-7 and 7-9. In continuous mode
    ''' only the last node stays selected, so the next pick extends the chain from node 9.
    ''' </summary>
    Friend Sub Lier_Selection(ByVal lier_en_continue As Boolean)
        If SelectionMultiple_Noeud.Count < 2 Then Exit Sub
        Dim code_erreur As Integer = -1
        Dim cell_barre As Integer
        Dim lastOne_Index As Integer
        'Lie une barre pour chaque sélection de noeud
        For i As Integer = 0 To SelectionMultiple_Noeud.Count - 2
            code_erreur = Données_définition.Ajout_Barre(SelectionMultiple_Noeud(i).Index, SelectionMultiple_Noeud(i + 1).Index)

            ' When the returned row is 2 or more, columns 3 to 6 of row cell_barre - 2 are copied
            ' into row cell_barre - 1; the test ensures both rows exist.
            cell_barre = Données_définition.Cherche_Cellule_Barre_Inutilisee(0) ' 0 Pour cherche la cellule vide (Indépendamment de la position de la souris)
            If cell_barre >= 2 Then
                Données_définition.Tableau_barre(3, cell_barre - 1).Value = Données_définition.Tableau_barre(3, cell_barre - 2).Value
                Données_définition.Tableau_barre(4, cell_barre - 1).Value = Données_définition.Tableau_barre(4, cell_barre - 2).Value
                Données_définition.Tableau_barre(5, cell_barre - 1).Value = Données_définition.Tableau_barre(5, cell_barre - 2).Value
                Données_définition.Tableau_barre(6, cell_barre - 1).Value = Données_définition.Tableau_barre(6, cell_barre - 2).Value
            End If
        Next
        ' CodeStatus receives the code of the final Ajout_Barre call only.
        Données_définition.CodeStatus = code_erreur
        If Not lier_en_continue Then
            Clear_Selection_Noeud()
        Else
            lastOne_Index = SelectionMultiple_Noeud.Item(SelectionMultiple_Noeud.Count - 1).Index
            Clear_Selection_Noeud()
            AddTo_Selection_Noeud(lastOne_Index)
        End If

    End Sub

    ''' <summary>
    ''' Empties the triangles, lines and labels; the next adds start a new build.
    ''' </summary>
    Friend Sub Efface_Rendu3D()
        If Triangle_Array IsNot Nothing Then Triangle_Array.Clear()
        If Line_Array IsNot Nothing Then Line_Array.Clear()
        If Ecriture_Array IsNot Nothing Then Ecriture_Array.Clear()
        Triangle_Array_Build = False
        Line_Array_Build = False
        Ecriture_Array_Build = False
    End Sub

    ''' <summary>
    ''' Axis pieces of Dessin_Repere_Global, in Triangle_Repere with the same (x, z, y) swap as
    ''' Dessin_triangle: a 9-facet tube from the origin to pointe, and a cone from base to pointe.
    ''' </summary>
    Friend Sub Dessin_Cylindre_Repere(ByVal pointe As Vector3, ByVal diametre As Single, ByVal code_couleur As Integer)
        Repere_Tube(New Vector3(0, 0, 0), pointe, diametre / 2, diametre / 2, code_couleur)
    End Sub
    Friend Sub dessin_cone_Repere(ByVal base As Vector3, ByVal pointe As Vector3, ByVal diametre As Single, ByVal code_couleur As Integer)
        Repere_Tube(base, pointe, diametre / 2, 0, code_couleur)
    End Sub
    ''' <summary>
    ''' Adds 9 facets of 40° between a circle of radius rayon_a around a and one of radius rayon_b
    ''' around b. Each facet is six vertices, or two triangles, already swapped to (x, z, y). With
    ''' rayon_b = 0, the circle at b collapses to a point, so the tube becomes a cone and each
    ''' facet's second triangle has zero area.
    ''' </summary>
    Private Sub Repere_Tube(ByVal a As Vector3, ByVal b As Vector3, ByVal rayon_a As Single, ByVal rayon_b As Single, ByVal code_couleur As Integer)
        Dim u As Vector3 = Vector3.Normalize(b - a), v1, v2 As Vector3
        For i As Integer = 0 To 8
            calcul_repere_local(u.X, u.Y, u.Z, 40 * i * RAD)
            v1 = New Vector3(vx, vy, vz)
            calcul_repere_local(u.X, u.Y, u.Z, 40 * (i + 1) * RAD)
            v2 = New Vector3(vx, vy, vz)
            For Each p As Vector3 In New Vector3() {a + v1 * rayon_a, a + v2 * rayon_a, b + v1 * rayon_b, b + v1 * rayon_b, b + v2 * rayon_b, a + v2 * rayon_a}
                Triangle_Repere.Add(New CustomVertex.PositionColored With {.Position = New Vector3(p.X, p.Z, p.Y), .Color = code_couleur})
            Next
        Next
    End Sub

    ''' <summary>
    ''' Draws the X axis in red, Y in green and Z in blue, each of length longueur_ecran. Each axis
    ''' is a shaft of diameter 2 * Camera_Zoom from the origin, plus a cone from 1 to 1.3 times the
    ''' length with base diameter 10 * Camera_Zoom. It draws at once and empties Triangle_Repere, so
    ''' it ignores the Build flags and Need_Update and rebuilds everything on every call.
    ''' </summary>
    Friend Sub Dessin_Repere_Global(ByVal longueur_ecran As Single)
        Dim x, y, z As Vector3
        x = New Vector3(longueur_ecran, 0, 0)
        Dessin_Cylindre_Repere(x, 2 * Graphique.Camera_Zoom, Drawing.Color.Red.ToArgb)
        x = New Vector3(longueur_ecran, 0, 0)
        y = New Vector3(CSng(longueur_ecran * 1.3), 0, 0)
        dessin_cone_Repere(x, y, 10 * Graphique.Camera_Zoom, Drawing.Color.Red.ToArgb)

        x = New Vector3(0, longueur_ecran, 0)
        Dessin_Cylindre_Repere(x, 2 * Graphique.Camera_Zoom, Drawing.Color.Green.ToArgb)
        x = New Vector3(0, longueur_ecran, 0)
        y = New Vector3(0, CSng(longueur_ecran * 1.3), 0)
        dessin_cone_Repere(x, y, 10 * Graphique.Camera_Zoom, Drawing.Color.Green.ToArgb)

        x = New Vector3(0, 0, longueur_ecran)
        Dessin_Cylindre_Repere(x, 2 * Graphique.Camera_Zoom, Drawing.Color.Blue.ToArgb)
        x = New Vector3(0, 0, longueur_ecran)
        y = New Vector3(0, 0, CSng(longueur_ecran * 1.3))
        dessin_cone_Repere(x, y, 10 * Graphique.Camera_Zoom, Drawing.Color.Blue.ToArgb)

        ' Uses the same spare-slot sizing as TriangleArray_Draw. Six pieces of 9 facets × 6
        ' vertices give 324 vertices, an array of 325 and 108 triangles.
        ReDim Vertices_Repere(Triangle_Repere.Count)
        Triangle_Repere.CopyTo(Vertices_Repere)
        Dim Nb_Vertice As Integer = ((Vertices_Repere.Length - 1) / 3)
        DirectX9.VertexFormat = VertexFormats.Position Or VertexFormats.Diffuse
        DirectX9.DrawUserPrimitives(PrimitiveType.TriangleList, Nb_Vertice, Vertices_Repere)

        Triangle_Repere.Clear()
    End Sub

End Module
