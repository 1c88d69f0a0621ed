Imports System.Data.OleDb

''' <summary>
''' What every TableAdapter of the typed DataSets does: it reads its table through the connection that
''' the forms point at Data17.mdb, with the table's SELECT, and writes the changed rows back through the
''' command builder of that SELECT. Adapter is Friend, so that a form may give the SELECT a WHERE.
''' </summary>
Public MustInherit Class TableAdapterZaklad(Of TTabulka As DataTable)
    Inherits Global.System.ComponentModel.Component

    Private ReadOnly _prikazSelect As String
    Private _adapter As OleDbDataAdapter
    Private _connection As OleDbConnection

    Protected Sub New(prikazSelect As String)
        _prikazSelect = prikazSelect
    End Sub

    Public Property ClearBeforeFill As Boolean = True

    Friend ReadOnly Property Adapter As OleDbDataAdapter
        Get
            If _adapter Is Nothing Then
                _adapter = New OleDbDataAdapter(_prikazSelect, Connection)
                Dim stavitel As New OleDbCommandBuilder(_adapter)
            End If
            Return _adapter
        End Get
    End Property

    Friend Property Connection As OleDbConnection
        Get
            If _connection Is Nothing Then _connection = New OleDbConnection()
            Return _connection
        End Get
        Set(value As OleDbConnection)
            _connection = value
            If _adapter IsNot Nothing Then _adapter.SelectCommand.Connection = value
        End Set
    End Property

    Public Overridable Function Fill(dataTable As TTabulka) As Integer
        If ClearBeforeFill Then dataTable.Clear()
        Return Adapter.Fill(dataTable)
    End Function

    Public Overridable Function Update(dataTable As TTabulka) As Integer
        Return Adapter.Update(dataTable)
    End Function
End Class

''' <summary>What every TableAdapterManager holds: the settings the form designers give it.</summary>
Public MustInherit Class TableAdapterManagerZaklad
    Inherits Global.System.ComponentModel.Component

    Public Enum UpdateOrderOption
        InsertUpdateDelete = 0
        UpdateInsertDelete = 1
    End Enum

    Public Property UpdateOrder As UpdateOrderOption
    Public Property BackupDataSetBeforeUpdate As Boolean
    Public Property Connection As OleDbConnection
End Class
