' Stand-in for the Jet 4.0 OLE DB provider (System.Data.OleDb): commands and their "?" parameters. The
' Jet SQL text is translated (JetSql.Preloz) and run by SQLite; parameters are bound in their order,
' whatever their names. Results are read whole and handed back as a DataTableReader whose column types
' are those Jet would give.
Imports System.Data.Common
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Enum OleDbType
        [Integer] = 3
    End Enum

    Public NotInheritable Class OleDbCommand
        Inherits DbCommand

        Private _connection As OleDbConnection
        Private ReadOnly _parameters As New OleDbParameterCollection()

        Public Sub New()
        End Sub

        Public Sub New(cmdText As String, connection As OleDbConnection)
            CommandText = cmdText
            _connection = connection
        End Sub

        Public Overrides Property CommandText As String = ""
        ''' <summary>
        ''' The timeout is stored but never passed to the SQLite command, so it has no effect here,
        ''' unlike System.Data.OleDb, where it limits how long a command may run.
        ''' </summary>
        Public Overrides Property CommandTimeout As Integer = 30
        Public Overrides Property CommandType As CommandType = CommandType.Text
        Public Overrides Property DesignTimeVisible As Boolean
        Public Overrides Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.Both

        Public Shadows Property Connection As OleDbConnection
            Get
                Return _connection
            End Get
            Set(value As OleDbConnection)
                _connection = value
            End Set
        End Property

        Protected Overrides Property DbConnection As DbConnection
            Get
                Return _connection
            End Get
            Set(value As DbConnection)
                _connection = CType(value, OleDbConnection)
            End Set
        End Property

        Public Shadows ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
            Get
                Return _parameters
            End Get
        End Property

        ''' <summary>
        ''' This transaction is never handed to SQLite. Nothing checks that it matches the
        ''' connection's pending transaction, whereas System.Data.OleDb throws when a command on a
        ''' connection with a pending local transaction lacks it.
        ''' </summary>
        Protected Overrides Property DbTransaction As DbTransaction

        Public Overrides Sub Cancel()
        End Sub

        Public Overrides Sub Prepare()
        End Sub

        Protected Overrides Function CreateDbParameter() As DbParameter
            Return New OleDbParameter()
        End Function

        ''' <summary>The SQLite command for this Jet command: translated text, values bound in order.</summary>
        Friend Function PrikazSqlite() As SqliteCommand
            If _connection Is Nothing Then Throw New InvalidOperationException("ExecuteReader: Connection property has not been initialized.")
            Dim prikaz = _connection.Sqlite.CreateCommand()
            prikaz.CommandText = JetSql.DatumyVUpdate(JetSql.Preloz(CommandText), _connection)
            For Each parametr As OleDbParameter In _parameters
                prikaz.Parameters.Add(New SqliteParameter() With {.Value = JetSql.HodnotaProSqlite(parametr.Value)})
            Next
            Return prikaz
        End Function

        Public Overrides Function ExecuteNonQuery() As Integer
            Using prikaz = PrikazSqlite()
                Return prikaz.ExecuteNonQuery()
            End Using
        End Function

        Public Overrides Function ExecuteScalar() As Object
            Using ctenar = ExecuteDbDataReader(CommandBehavior.Default)
                If ctenar.Read() AndAlso ctenar.FieldCount > 0 Then Return ctenar.GetValue(0)
                Return Nothing
            End Using
        End Function

        Protected Overrides Function ExecuteDbDataReader(behavior As CommandBehavior) As DbDataReader
            Dim vysledek As New DataTable("Table")
            Using prikaz = PrikazSqlite()
                Using ctenar = prikaz.ExecuteReader()
                    JetSql.Nacti(ctenar, vysledek)
                End Using
            End Using
            ' The connection is closed as soon as all rows are read. In System.Data.OleDb it
            ' closes only when the returned reader is closed. The reader here is a DataTableReader
            ' over a full copy, not a streaming OleDbDataReader.
            If (behavior And CommandBehavior.CloseConnection) <> 0 Then _connection.Close()
            Return New DataTableReader(vysledek)
        End Function
    End Class

    Public NotInheritable Class OleDbParameter
        Inherits DbParameter

        Public Sub New()
        End Sub

        Public Sub New(name As String, value As Object)
            ParameterName = name
            Me.Value = value
        End Sub

        ''' <summary>
        ''' OleDbType defaults to Integer here, while System.Data.OleDb defaults to VarWChar.
        ''' PrikazSqlite binds only Value, so neither OleDbType nor DbType changes what is stored.
        ''' </summary>
        Public Property OleDbType As OleDbType = OleDbType.Integer
        Public Overrides Property DbType As DbType = DbType.Object
        Public Overrides Property Direction As ParameterDirection = ParameterDirection.Input
        Public Overrides Property IsNullable As Boolean
        Public Overrides Property ParameterName As String = ""
        Public Overrides Property Size As Integer
        Public Overrides Property SourceColumn As String = ""
        Public Overrides Property SourceColumnNullMapping As Boolean
        Public Overrides Property Value As Object

        Public Overrides Sub ResetDbType()
            DbType = DbType.Object
        End Sub
    End Class

    Public NotInheritable Class OleDbParameterCollection
        Inherits DbParameterCollection

        Private ReadOnly _seznam As New List(Of OleDbParameter)

        Public Function AddWithValue(parameterName As String, value As Object) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, value))
        End Function

        Public Overloads Function Add(parameterName As String, oleDbType As OleDbType) As OleDbParameter
            Return Add(New OleDbParameter(parameterName, Nothing) With {.OleDbType = oleDbType})
        End Function

        Public Overloads Function Add(value As OleDbParameter) As OleDbParameter
            _seznam.Add(value)
            Return value
        End Function

        Public Overloads Overrides Function Add(value As Object) As Integer
            _seznam.Add(CType(value, OleDbParameter))
            Return _seznam.Count - 1
        End Function

        Public Overrides Sub AddRange(values As Array)
            For Each hodnota In values
                Add(hodnota)
            Next
        End Sub

        Public Overrides ReadOnly Property Count As Integer
            Get
                Return _seznam.Count
            End Get
        End Property

        Public Overrides ReadOnly Property SyncRoot As Object
            Get
                Return _seznam
            End Get
        End Property

        Public Overrides Sub Clear()
            _seznam.Clear()
        End Sub

        Public Overrides Function Contains(value As Object) As Boolean
            Return _seznam.Contains(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function Contains(value As String) As Boolean
            Return IndexOf(value) >= 0
        End Function

        Public Overrides Sub CopyTo(array As Array, index As Integer)
            CType(_seznam, ICollection).CopyTo(array, index)
        End Sub

        Public Overrides Function GetEnumerator() As IEnumerator
            Return _seznam.GetEnumerator()
        End Function

        Protected Overrides Function GetParameter(index As Integer) As DbParameter
            Return _seznam(index)
        End Function

        Protected Overrides Function GetParameter(parameterName As String) As DbParameter
            Return _seznam(IndexOf(parameterName))
        End Function

        Public Overrides Function IndexOf(value As Object) As Integer
            Return _seznam.IndexOf(TryCast(value, OleDbParameter))
        End Function

        Public Overrides Function IndexOf(parameterName As String) As Integer
            Return _seznam.FindIndex(Function(p) String.Equals(p.ParameterName, parameterName, StringComparison.OrdinalIgnoreCase))
        End Function

        Public Overrides Sub Insert(index As Integer, value As Object)
            _seznam.Insert(index, CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub Remove(value As Object)
            _seznam.Remove(CType(value, OleDbParameter))
        End Sub

        Public Overrides Sub RemoveAt(index As Integer)
            _seznam.RemoveAt(index)
        End Sub

        Public Overrides Sub RemoveAt(parameterName As String)
            _seznam.RemoveAt(IndexOf(parameterName))
        End Sub

        Protected Overrides Sub SetParameter(index As Integer, value As DbParameter)
            _seznam(index) = CType(value, OleDbParameter)
        End Sub

        Protected Overrides Sub SetParameter(parameterName As String, value As DbParameter)
            _seznam(IndexOf(parameterName)) = CType(value, OleDbParameter)
        End Sub
    End Class

End Namespace
