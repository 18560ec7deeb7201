' Stand-in for Microsoft Excel driven by automation: it replaces the Excel host program that
' CreateObject("Excel.Application") reaches on Windows (Mono's VB runtime picks the class of the
' program whose ProgId matches). Only the late-bound members Garsavik calls (Conversion_excel_flm,
' Export, Killer, D_buggage, qualif). Workbooks (.xls BIFF or .xlsx, told by content) are read with
' the NuGet package ExcelDataReader; cells live in memory (number = Double, text = String, empty =
' Nothing, as Excel's Empty). Visible = True shows the cells in a window, one grid per sheet. It
' writes no file: Save is refused once a cell was changed.
Imports System.Runtime.InteropServices
Imports ExcelDataReader

<ProgId("Excel.Application")>
Public Class Excel_Application
    Public ReadOnly Property Workbooks As New Excel_Classeurs
    Private fenetre As Form

    Public ReadOnly Property ActiveWorkbook As Excel_Classeur
        Get
            Return Workbooks.Liste.LastOrDefault()
        End Get
    End Property

    Public ReadOnly Property Sheets(nom As String) As Excel_Feuille
        Get
            Return ActiveWorkbook.Sheets(nom)
        End Get
    End Property

    Public ReadOnly Property Cells(Optional ligne As Integer = 0, Optional colonne As Integer = 0) As Excel_Plage
        Get
            Return ActiveWorkbook.Feuilles(0).Cells(ligne, colonne)
        End Get
    End Property

    Public ReadOnly Property Columns(colonnes As String) As Excel_Plage
        Get
            Return ActiveWorkbook.Feuilles(0).Columns(colonnes)
        End Get
    End Property

    Public WriteOnly Property Visible As Boolean
        Set(valeur As Boolean)
            If valeur And fenetre Is Nothing Then Montrer()
            If fenetre IsNot Nothing Then fenetre.Visible = valeur
        End Set
    End Property

    Public Sub Quit()
        If fenetre IsNot Nothing Then fenetre.Close()
        fenetre = Nothing
        Workbooks.Liste.Clear()
    End Sub

    ' A tab per sheet of the active workbook, each a virtual grid read from the cells. The grids
    ' are brought up to date when the program is idle, so a sheet filled after Visible shows too.
    Private Sub Montrer()
        Dim onglets As New TabControl With {.Dock = DockStyle.Fill}, grilles As New Dictionary(Of DataGridView, Excel_Feuille)
        fenetre = New Form With {.Text = "Excel", .Width = 1000, .Height = 600}
        fenetre.Controls.Add(onglets)
        For Each f In ActiveWorkbook.Feuilles
            Dim feuille = f, grille As New DataGridView With {.Dock = DockStyle.Fill, .VirtualMode = True,
                .ReadOnly = True, .AllowUserToAddRows = False, .RowHeadersVisible = False, .Tag = -1}
            AddHandler grille.CellValueNeeded, Sub(s, e) e.Value = feuille.Texte(e.RowIndex + 1, e.ColumnIndex + 1)
            onglets.TabPages.Add(feuille.Name)
            onglets.TabPages(onglets.TabPages.Count - 1).Controls.Add(grille)
            grilles(grille) = feuille
        Next
        Dim rafraichir As EventHandler = Sub() Rafraichir_grilles(grilles)
        AddHandler Application.Idle, rafraichir
        AddHandler fenetre.FormClosed, Sub() RemoveHandler Application.Idle, rafraichir
    End Sub

    Private Shared Sub Rafraichir_grilles(grilles As Dictionary(Of DataGridView, Excel_Feuille))
        For Each g In grilles
            Dim grille = g.Key, f = g.Value
            If CInt(grille.Tag) = f.Changements Then Continue For
            grille.Tag = f.Changements
            grille.Font = New Font(grille.Font.FontFamily, f.TaillePolice)
            grille.ColumnCount = f.Cellules.Keys.Concat(f.Largeurs.Keys).Select(Function(p) p.X).DefaultIfEmpty(0).Max()
            grille.RowCount = f.Cellules.Keys.Select(Function(p) p.Y).DefaultIfEmpty(0).Max()
            For c = 1 To grille.ColumnCount
                grille.Columns(c - 1).HeaderText = Excel_Feuille.Lettres(c)
                ' Excel counts a width in characters of the standard font: about 7 pixels each.
                If f.Largeurs.ContainsKey(New Point(c, 0)) Then grille.Columns(c - 1).Width = CInt(f.Largeurs(New Point(c, 0)) * 7 + 5)
            Next
            grille.Invalidate()
        Next
    End Sub
End Class

Public Class Excel_Classeurs
    Friend ReadOnly Liste As New List(Of Excel_Classeur)

    Public Function Add() As Excel_Classeur
        Liste.Add(New Excel_Classeur(Liste, {New Excel_Feuille("Feuil1")}))
        Return Liste.Last()
    End Function

    ' Each sheet is read whole; reader row n is sheet row n (ExcelDataReader keeps empty rows).
    Public Function Open(chemin As String) As Excel_Classeur
        Dim feuilles As New List(Of Excel_Feuille)
        Using flux = IO.File.Open(chemin.Replace("\"c, IO.Path.DirectorySeparatorChar), IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite),
              lecteur = ExcelReaderFactory.CreateReader(flux)
            Do
                Dim f As New Excel_Feuille(lecteur.Name), ligne = 0
                While lecteur.Read()
                    ligne += 1
                    For c = 0 To lecteur.FieldCount - 1
                        If lecteur.GetValue(c) IsNot Nothing Then f.Cellules(New Point(c + 1, ligne)) = lecteur.GetValue(c)
                    Next
                End While
                feuilles.Add(f)
            Loop While lecteur.NextResult()
        End Using
        Liste.Add(New Excel_Classeur(Liste, feuilles))
        Return Liste.Last()
    End Function
End Class

Public Class Excel_Classeur
    Private ReadOnly liste As List(Of Excel_Classeur)
    Friend ReadOnly Feuilles As List(Of Excel_Feuille)

    Friend Sub New(liste As List(Of Excel_Classeur), feuilles As IEnumerable(Of Excel_Feuille))
        Me.liste = liste
        Me.Feuilles = feuilles.ToList()
    End Sub

    Public ReadOnly Property Sheets(nom As String) As Excel_Feuille
        Get
            Dim f = Feuilles.Find(Function(x) String.Equals(x.Name, nom, StringComparison.OrdinalIgnoreCase))
            If f Is Nothing Then Throw New COMException("Feuille introuvable : " & nom, &H8002000B)
            Return f
        End Get
    End Property

    ' Nothing to save while no cell was changed; this stand-in writes no workbook.
    Public Sub Save()
        If Feuilles.Any(Function(f) f.Changements > 0) Then Throw New NotSupportedException("Le remplaçant d'Excel n'enregistre pas les classeurs modifiés.")
    End Sub

    Public Sub Close()
        liste.Remove(Me)
    End Sub
End Class

Public Class Excel_Feuille
    Public ReadOnly Name As String
    ' Keys are Point(column, row); column widths are kept under Point(column, 0).
    Friend Cellules As New Dictionary(Of Point, Object), Formats As New Dictionary(Of Point, String), Largeurs As New Dictionary(Of Point, Double)
    Friend TaillePolice As Single = 10, Changements As Integer

    Friend Sub New(nom As String)
        Name = nom
    End Sub

    Public ReadOnly Property Cells(Optional ligne As Integer = 0, Optional colonne As Integer = 0) As Excel_Plage
        Get
            Return New Excel_Plage(Me, ligne, colonne, colonne)
        End Get
    End Property

    ' "A:A", "Q:S": columns by letters.
    Public ReadOnly Property Columns(colonnes As String) As Excel_Plage
        Get
            Dim bornes = colonnes.ToUpperInvariant().Split(":"c)
            Dim numero = Function(s As String) s.Aggregate(0, Function(n, ch) n * 26 + AscW(ch) - 64)
            Return New Excel_Plage(Me, 0, numero(bornes(0)), numero(bornes(bornes.Length - 1)))
        End Get
    End Property

    Friend Shared Function Lettres(colonne As Integer) As String
        Return If(colonne > 26, Lettres((colonne - 1) \ 26), "") & ChrW(65 + (colonne - 1) Mod 26)
    End Function

    ' What the grid shows: a number with a format like "0.000" gets as many decimals as the format
    ' has zeros after its point, as in Excel, whose NumberFormat always uses the point.
    Friend Function Texte(ligne As Integer, colonne As Integer) As Object
        Dim cle As New Point(colonne, ligne), valeur As Object = Nothing, format As String = Nothing
        Cellules.TryGetValue(cle, valeur)
        If Not (TypeOf valeur Is Double AndAlso Formats.TryGetValue(cle, format)) Then Return valeur
        Dim i = format.IndexOf("."c)
        Return CDbl(valeur).ToString("F" & If(i < 0, 0, format.Length - i - 1))
    End Function

    ' Columns c1 to c2 go; the ones to their right move left.
    Friend Sub Supprimer_colonnes(c1 As Integer, c2 As Integer)
        Cellules = Decaler(Cellules, c1, c2)
        Formats = Decaler(Formats, c1, c2)
        Largeurs = Decaler(Largeurs, c1, c2)
        Changements += 1
    End Sub

    Private Shared Function Decaler(Of T)(d As Dictionary(Of Point, T), c1 As Integer, c2 As Integer) As Dictionary(Of Point, T)
        Dim resultat As New Dictionary(Of Point, T)
        For Each kv In d
            If kv.Key.X < c1 Then resultat(kv.Key) = kv.Value
            If kv.Key.X > c2 Then resultat(New Point(kv.Key.X - (c2 - c1 + 1), kv.Key.Y)) = kv.Value
        Next
        Return resultat
    End Function
End Class

' A cell (ligne, colonne), whole columns (ligne 0) or the whole sheet (all 0).
Public Class Excel_Plage
    Private ReadOnly feuille As Excel_Feuille, ligne, c1, c2 As Integer

    Friend Sub New(feuille As Excel_Feuille, ligne As Integer, c1 As Integer, c2 As Integer)
        Me.feuille = feuille : Me.ligne = ligne : Me.c1 = c1 : Me.c2 = c2
    End Sub

    Public Property Value As Object
        Get
            Dim valeur As Object = Nothing
            feuille.Cellules.TryGetValue(New Point(c1, ligne), valeur)
            Return valeur
        End Get
        Set(valeur As Object)
            If valeur Is Nothing OrElse TypeOf valeur Is DBNull OrElse "".Equals(valeur) Then
                feuille.Cellules.Remove(New Point(c1, ligne))
            Else
                feuille.Cellules(New Point(c1, ligne)) = valeur
            End If
            feuille.Changements += 1
        End Set
    End Property

    Public WriteOnly Property NumberFormat As String
        Set(format As String)
            feuille.Formats(New Point(c1, ligne)) = format
            feuille.Changements += 1
        End Set
    End Property

    Public WriteOnly Property ColumnWidth As Double
        Set(largeur As Double)
            For c = c1 To c2
                feuille.Largeurs(New Point(c, 0)) = largeur
            Next
            feuille.Changements += 1
        End Set
    End Property

    ' Only Cells.Font.Size is used: one font size for the whole sheet.
    Public ReadOnly Property Font As Excel_Plage
        Get
            Return Me
        End Get
    End Property

    Public WriteOnly Property Size As Single
        Set(taille As Single)
            feuille.TaillePolice = taille
            feuille.Changements += 1
        End Set
    End Property

    Public Sub Delete()
        feuille.Supprimer_colonnes(c1, c2)
    End Sub
End Class
