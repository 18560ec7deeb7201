' Stand-in for System.Data.OleDb (Jet, base.mdb): Mono's own throws NotImplementedException everywhere.
' Source types win over System.Data's. Each member the program calls is handed on to SQLite through
' Mono.Data.Sqlite; base.mdb is an SQLite file built from src/base.sql.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbException
        Inherits Common.DbException
        Friend Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub
    End Class

    Public Class OleDbConnection
        Friend ReadOnly S As New SqliteConnection()
        Public Sub New()
        End Sub
        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub
        ' Only the path after "Data source=" is kept; the code joins it with "\".
        Public WriteOnly Property ConnectionString() As String
            Set(ByVal value As String)
                Dim chemin = Text.RegularExpressions.Regex.Match(value, "Data source=([^;]*)", Text.RegularExpressions.RegexOptions.IgnoreCase).Groups(1).Value
                S.ConnectionString = "Data Source=" & chemin.Trim().Replace("\", "/") & ";FailIfMissing=True"
            End Set
        End Property
        Public Sub Open()
            Try
                S.Open()
            Catch ex As SqliteException
                Throw New OleDbException(ex.Message, ex)
            End Try
        End Sub
        Public Sub Close()
            S.Close()
        End Sub
        Public Function CreateCommand() As OleDbCommand
            Return New OleDbCommand() With {.Connection = Me}
        End Function
    End Class

    ' Jet's "?" placeholders bind by position in SQLite too, whatever name AddWithValue gives.
    Public Class OleDbCommand
        Friend ReadOnly C As New SqliteCommand()
        Public Sub New()
        End Sub
        Public Sub New(ByVal cmdText As String)
            C.CommandText = cmdText
        End Sub
        Public WriteOnly Property CommandText() As String
            Set(ByVal value As String)
                C.CommandText = value
            End Set
        End Property
        Public WriteOnly Property Connection() As OleDbConnection
            Set(ByVal value As OleDbConnection)
                C.Connection = value.S
            End Set
        End Property
        Public ReadOnly Property Parameters() As SqliteParameterCollection
            Get
                Return C.Parameters
            End Get
        End Property
        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(C.ExecuteReader())
        End Function
    End Class

    Public Class OleDbDataReader
        Private ReadOnly L As SqliteDataReader
        Friend Sub New(ByVal lecteur As SqliteDataReader)
            L = lecteur
        End Sub
        Public Function Read() As Boolean
            Return L.Read()
        End Function
        Public Function GetString(ByVal i As Integer) As String
            Return L.GetString(i)
        End Function
        Public Function GetValue(ByVal i As Integer) As Object
            Return L.GetValue(i)
        End Function
        Public Sub Close()
            L.Close()
        End Sub
    End Class

    ' The select command's connection is read at Fill/Update time, as the code sets it after New.
    Public Class OleDbDataAdapter
        Friend ReadOnly A As SqliteDataAdapter
        Public Sub New(ByVal selectCommand As OleDbCommand)
            A = New SqliteDataAdapter(selectCommand.C)
        End Sub
        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Return A.Fill(dataSet, srcTable)
        End Function
        Public Function Update(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Return A.Update(dataSet, srcTable)
        End Function
    End Class

    ' Builds INSERT/UPDATE/DELETE for the adapter from the table's primary key.
    Public Class OleDbCommandBuilder
        Private ReadOnly B As SqliteCommandBuilder
        Public Sub New(ByVal adapter As OleDbDataAdapter)
            B = New SqliteCommandBuilder(adapter.A)
        End Sub
    End Class

End Namespace
