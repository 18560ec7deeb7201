' Starts the application: it sets global defaults, reads the file and database directories from
' repertoire.txt beside the executable, opens an OLE DB connection to base.mdb in the database
' directory, takes an optional file path from the command line and then shows Accueil modally.
' DecimalSeparator reads and replaces the decimal separator of the current culture, so assigning
' it changes how numbers are parsed and formatted from then on.
Option Explicit On

Imports System.Data.OleDb

Module Main
    Private Declare Function GetLocaleInfo Lib "kernel32" Alias "GetLocaleInfoA" (ByVal Locale As Integer, ByVal LCTYPE As Integer, ByVal lpLCData As String, ByVal cchData As Integer) As Integer
    Private Declare Function SetLocaleInfo Lib "kernel32" Alias "SetLocaleInfoA" (ByVal Locale As Integer, ByVal LCTYPE As Integer, ByVal lpLCData As String) As Integer
    Private Declare Function GetUserDefaultLCID Lib "kernel32" () As Integer
    Const LOCALE_SDECIMAL = 14
    Sub main()
        activation = "internet"
        taille_police = 10
        taille_blocage = 50
        deplacement_camera = 100
        rayon_cheville = 20
        taille_chargement = 250
        diametre_chargement = 15
        modale_precision = 0.00000000000000000001
        modale_iterations = 5000
        modale_nombre = 10
        energie_cisaillement = False
        activation_code = "aucun"
        ' This assignment goes through the property setter, so it switches the culture's decimal
        ' separator to a point.
        DecimalSeparator = "."
        changement_donnees = False
        version = "8.2.0"
        ELS_CODETI = "ELU"
        ELS_RCCM = "ELS"
        Try 'lecture des données des couleurs
            FileOpen(7, Application.StartupPath & "\repertoire.txt", OpenMode.Input)
            ' Line one is the file directory and line two the database directory; an empty line
            ' falls back to C:\ or to the executable's folder.
            repertoire_fichier = LineInput(7)
            repertoire_base = LineInput(7)
            If repertoire_fichier = "" Then repertoire_fichier = "C:\"
            If repertoire_base = "" Then repertoire_base = Application.StartupPath
            Personnalisation_couleurs.lecture_couleur()
        Catch ex As System.IO.FileNotFoundException
            repertoire_fichier = "C:\"
            repertoire_base = Application.StartupPath
        Catch h As System.IO.EndOfStreamException
            repertoire_base = Application.StartupPath
        Finally
            FileClose(7)
        End Try
        MyConnexion = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data source=" & repertoire_base & "\base.mdb")
        strConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data source=" & repertoire_base & "\base.mdb"
        Mycommand = MyConnexion.CreateCommand
        Try
            MyConnexion.Open() 'on ouvre la connexion
            Dim args As System.Collections.ObjectModel.ReadOnlyCollection(Of String) = My.Application.CommandLineArgs()
            If args.Count > 0 Then
                chemin_fichier = args(0)
                ' A quote is stripped at each end separately, so a quoted C:\a b.dat becomes C:\a
                ' b.dat.
                If (chemin_fichier.ToCharArray()(0).ToString = ChrW(34)) Then chemin_fichier = chemin_fichier.Substring(1)
                If (chemin_fichier.ToCharArray()(chemin_fichier.Length - 1).ToString = ChrW(34)) Then chemin_fichier = chemin_fichier.Substring(0, chemin_fichier.Length - 1)
                doubleclic = True
            End If
            ' ShowDialog blocks, so main returns only once Accueil closes.
            Accueil.ShowDialog()
        Catch ex As OleDbException
            MsgBox("La base est introuvable. Elle doit être située dans le répertoire " & repertoire_base & vbLf & "L'application ne peut pas se lancer.")
            Application.Exit()
        End Try
    End Sub
    Public Property DecimalSeparator() As String
        Get
            DecimalSeparator = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
        End Get
        Set(ByVal Value As String)
            ' The culture of this program is changed only when the value differs, and only to "."
            ' or ","; any other value is ignored.
            If Value = DecimalSeparator Then Exit Property
            If (Value = "." Or Value = ",") Then
                ' The current culture may be read-only, so a writable clone is changed and then
                ' installed.
                Dim culture As Globalization.CultureInfo = CType(Globalization.CultureInfo.CurrentCulture.Clone, Globalization.CultureInfo)
                culture.NumberFormat.NumberDecimalSeparator = Value
                Threading.Thread.CurrentThread.CurrentCulture = culture
                ' Threads created later pick up the same culture.
                Globalization.CultureInfo.DefaultThreadCurrentCulture = culture
            End If
        End Set
    End Property
End Module
