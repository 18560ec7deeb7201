Imports System.Threading
Imports System.Reflection

' Runs the program's own Sub main once, on one UI thread, and hands each test's actions to it.
' Message boxes the program shows are answered from Réponses (OK when empty) and their text kept.
Friend Module Programme
    Private fil As Thread
    Private relais As Control
    Private prêt As New ManualResetEvent(False)
    Public Messages As New List(Of String)
    Public Réponses As New Queue(Of DialogResult)
    Public Dialogues As New Queue(Of Action(Of Form))
    Public Erreurs As New List(Of Exception)
    Public Arguments As String() = {}

    Sub Démarrer()
        If fil IsNot Nothing Then prêt.WaitOne(60000) : Return
        fil = New Thread(AddressOf Lancer)
        fil.SetApartmentState(ApartmentState.STA)
        fil.IsBackground = True
        fil.Start()
        ' At the end of the run the program is closed as its user closes it, so that its thread ends.
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() relais.Invoke(New Action(Sub() Application.Exit()))
        If Not prêt.WaitOne(60000) Then Throw New TimeoutException("La fenêtre d'accueil ne s'est pas ouverte")
    End Sub

    Private Sub Lancer()
        relais = New Control
        relais.CreateControl()
        Dim h = relais.Handle
        Dim gardien As New Windows.Forms.Timer With {.Interval = 30}
        AddHandler gardien.Tick, AddressOf Surveiller
        gardien.Start()
        AddHandler Application.ThreadException, Sub(s, e) Erreurs.Add(e.Exception)
        ' The command line the program is started with (the runner's own is not the program's).
        Dim app = Garsavik.My.MyProject.Application
        app.GetType.GetProperty("InternalCommandLine", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(app, New ObjectModel.ReadOnlyCollection(Of String)(Arguments))
        Garsavik.Main.main()
    End Sub

    ' Answers the modal windows the program opens while a test acts.
    Private Sub Surveiller(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            If f.Name = "Accueil" AndAlso f.Visible Then prêt.Set()
            If f.GetType.Name = "MessageBoxForm" AndAlso f.Visible Then
                Dim champ = f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                Messages.Add(If(champ Is Nothing, f.Text, CStr(champ.GetValue(f))))
                f.DialogResult = If(Réponses.Count > 0, Réponses.Dequeue, DialogResult.OK)
            ElseIf f.Modal AndAlso f.Visible AndAlso f.Name <> "Accueil" AndAlso Dialogues.Count > 0 Then
                Dialogues.Dequeue()(f)
            End If
        Next
    End Sub

    ' Answers the next file dialog (Mono draws it as a form) with this path.
    Sub Fichier_choisi(ByVal chemin As String)
        Dialogues.Enqueue(Sub(f)
                              f.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = chemin
                              CType(f.AcceptButton, Button).PerformClick()
                          End Sub)
    End Sub

    ' Whether the program's thread has ended (Sub main returns once the home window is closed).
    Function Terminé() As Boolean
        Return fil.Join(20000)
    End Function

    Sub UI(ByVal action As Action)
        Démarrer()
        relais.Invoke(action)
    End Sub

    Function UI(Of T)(ByVal f As Func(Of T)) As T
        Démarrer()
        Return CType(relais.Invoke(f), T)
    End Function

    ' The message boxes shown while action runs.
    Function MessagesDe(ByVal action As Action, ParamArray ByVal réponses_données() As DialogResult) As List(Of String)
        Messages.Clear()
        For Each r In réponses_données : Réponses.Enqueue(r) : Next
        UI(action)
        Réponses.Clear()
        Dialogues.Clear()
        Return New List(Of String)(Messages)
    End Function
End Module
