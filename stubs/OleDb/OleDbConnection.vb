' Stand-in for the Jet 4.0 OLE DB provider (System.Data.OleDb): the connection. The "Data Source" of the
' Jet connection string names an SQLite file, which is opened through Mono.Data.Sqlite.
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbConnection
        Inherits DbConnection

        Private _connectionString As String = ""
        Private _sqlite As SqliteConnection

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            _connectionString = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return _connectionString
            End Get
            Set(value As String)
                _connectionString = If(value, "")
            End Set
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property

        ''' <summary>The path given as "Data Source" (keys and spaces as Jet accepts them).</summary>
        Public Overrides ReadOnly Property DataSource As String
            Get
                ' Splitting on every ';' ignores quoting, so a quoted Data Source that holds ';'
                ' is cut short in this stub. The real OleDbConnection parses its connection string
                ' with quotes honoured.
                For Each cast In _connectionString.Split(";"c)
                    Dim rovnitko = cast.IndexOf("="c)
                    If rovnitko > 0 AndAlso String.Equals(cast.Substring(0, rovnitko).Trim(), "Data Source", StringComparison.OrdinalIgnoreCase) Then
                        Return cast.Substring(rovnitko + 1).Trim()
                    End If
                Next
                Return ""
            End Get
        End Property

        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return "04.00.0000"
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                Return If(_sqlite Is Nothing, ConnectionState.Closed, ConnectionState.Open)
            End Get
        End Property

        Friend ReadOnly Property Sqlite As SqliteConnection
            Get
                If _sqlite Is Nothing Then Throw New InvalidOperationException("ExecuteReader requires an open and available Connection. The connection's current state is closed.")
                Return _sqlite
            End Get
        End Property

        Public Overrides Sub Open()
            If _sqlite IsNot Nothing Then Throw New InvalidOperationException("The connection was not closed. The connection's current state is open.")
            Dim cesta = DataSource
            If IO.Path.DirectorySeparatorChar = "/"c Then cesta = cesta.Replace("\"c, "/"c)
            ' Jet does not create a missing database file; SQLite would create an empty one.
            If Not IO.File.Exists(cesta) Then Throw New IO.FileNotFoundException("Could not find file '" & cesta & "'.", cesta)
            JetSql.Registrovat()
            Dim spojeni As New SqliteConnection("Data Source=" & cesta & ";Version=3")
            spojeni.Open()
            _sqlite = spojeni
        End Sub

        Public Overrides Sub Close()
            If _sqlite Is Nothing Then Return
            _sqlite.Close()
            _sqlite.Dispose()
            _sqlite = Nothing
        End Sub

        Public Overrides Sub ChangeDatabase(databaseName As String)
            Throw New NotSupportedException()
        End Sub

        ''' <summary>
        ''' Transactions throw NotSupportedException in this stub. The real OleDbConnection begins
        ''' an OleDbTransaction on an open Jet connection.
        ''' </summary>
        Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
            Throw New NotSupportedException()
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return New OleDbCommand("", Me)
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
