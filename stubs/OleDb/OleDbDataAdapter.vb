' Stand-in for the Jet 4.0 OLE DB provider (System.Data.OleDb): the data adapter and the command builder.
' Fill (inherited) opens and closes the connection itself and also runs DELETE and UPDATE texts. Update
' writes the changed rows with the INSERT, UPDATE and DELETE the command builder makes from the
' adapter's SELECT; a row that is no longer in the table, or whose stored values are no longer those
' it was read with, raises DBConcurrencyException (as the real builder's WHERE on the original values).
Imports System.Data.Common

Namespace Global.System.Data.OleDb

    Public NotInheritable Class OleDbDataAdapter
        Inherits DbDataAdapter

        Friend Stavitel As OleDbCommandBuilder

        Public Sub New()
        End Sub

        Public Sub New(selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Sub New(selectCommandText As String, selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub

        Public Shadows Property SelectCommand As OleDbCommand
            Get
                Return CType(MyBase.SelectCommand, OleDbCommand)
            End Get
            Set(value As OleDbCommand)
                MyBase.SelectCommand = value
            End Set
        End Property

        Protected Overrides Function Update(dataRows() As DataRow, tableMapping As DataTableMapping) As Integer
            If dataRows.Length = 0 Then Return 0
            If Stavitel Is Nothing Then Throw New InvalidOperationException("Update requires a valid UpdateCommand when passed DataRow collection with modified rows.")
            Dim spojeni = SelectCommand.Connection
            Dim otevrit = spojeni.State = ConnectionState.Closed
            If otevrit Then spojeni.Open()
            Try
                Return Stavitel.Zapis(dataRows)
            Finally
                If otevrit Then spojeni.Close()
            End Try
        End Function
    End Class

    Public NotInheritable Class OleDbCommandBuilder
        Inherits ComponentModel.Component

        Private ReadOnly _adapter As OleDbDataAdapter

        Public Sub New(adapter As OleDbDataAdapter)
            _adapter = adapter
            adapter.Stavitel = Me
        End Sub

        Public ReadOnly Property DataAdapter As OleDbDataAdapter
            Get
                Return _adapter
            End Get
        End Property

        ''' <summary>Writes each changed row to the table named in the adapter's SELECT.</summary>
        Friend Function Zapis(radky() As DataRow) As Integer
            Dim spojeni = _adapter.SelectCommand.Connection
            Dim tabulka = JetSql.ZakladniTabulka(_adapter.SelectCommand.CommandText)
            Dim sloupce = JetSql.SloupceTabulky(spojeni, tabulka)
            Dim klic = sloupce.Find(Function(s) s.Klic)
            Dim pocet = 0
            For Each radek In radky
                Select Case radek.RowState
                    Case DataRowState.Added
                        Dim zapisovane = sloupce.FindAll(Function(s) Not s.Klic AndAlso radek.Table.Columns.Contains(s.Jmeno))
                        Dim prikaz = New OleDbCommand("INSERT INTO " & tabulka & " (" & String.Join(", ", zapisovane.Select(Function(s) "[" & s.Jmeno & "]")) &
                                                      ") VALUES (" & String.Join(", ", zapisovane.Select(Function(s) "?")) & ")", spojeni)
                        If zapisovane.Count = 0 Then prikaz.CommandText = "INSERT INTO " & tabulka & " DEFAULT VALUES"
                        For Each sloupec In zapisovane
                            prikaz.Parameters.AddWithValue("?", sloupec.Hodnota(radek(sloupec.Jmeno)))
                        Next
                        prikaz.ExecuteNonQuery()
                        If klic IsNot Nothing AndAlso radek.Table.Columns.Contains(klic.Jmeno) Then
                            Dim sloupecKlice = radek.Table.Columns(klic.Jmeno)
                            Dim jenProCteni = sloupecKlice.ReadOnly
                            sloupecKlice.ReadOnly = False
                            radek(sloupecKlice) = CInt(New OleDbCommand("SELECT last_insert_rowid()", spojeni).ExecuteScalar())
                            sloupecKlice.ReadOnly = jenProCteni
                        End If
                    Case DataRowState.Modified, DataRowState.Deleted
                        Dim prikaz As New OleDbCommand("", spojeni)
                        Dim podminka = PodminkaRadku(radek, sloupce, klic, prikaz)
                        If radek.RowState = DataRowState.Deleted Then
                            prikaz.CommandText = "DELETE FROM " & tabulka & " WHERE " & podminka
                        Else
                            Dim menene = sloupce.FindAll(Function(s) Not s.Klic AndAlso radek.Table.Columns.Contains(s.Jmeno))
                            Dim nastaveni As New OleDbCommand("", spojeni)
                            For Each sloupec In menene
                                nastaveni.Parameters.AddWithValue("?", sloupec.Hodnota(radek(sloupec.Jmeno)))
                            Next
                            For Each parametr As OleDbParameter In prikaz.Parameters
                                nastaveni.Parameters.Add(parametr)
                            Next
                            nastaveni.CommandText = "UPDATE " & tabulka & " SET " & String.Join(", ", menene.Select(Function(s) "[" & s.Jmeno & "] = ?")) & " WHERE " & podminka
                            prikaz = nastaveni
                        End If
                        If Not PuvodniVDatabazi(radek, sloupce, klic, tabulka, spojeni) OrElse prikaz.ExecuteNonQuery() = 0 Then
                            Dim popis = If(radek.RowState = DataRowState.Deleted, "DeleteCommand", "UpdateCommand")
                            radek.RowError = "Concurrency violation: the " & popis & " affected 0 of the expected 1 records."
                            Throw New DBConcurrencyException(radek.RowError, Nothing, {radek})
                        End If
                    Case Else
                        Continue For
                End Select
                radek.AcceptChanges()
                pocet += 1
            Next
            Return pocet
        End Function

        ''' <summary>
        ''' Whether the stored row still holds the values the row was read with, as the real builder's
        ''' WHERE compares them (Memo columns, declared TEXT, are not compared there either). Values are
        ''' compared as SQLite stores them, so a date to the second; text without case, as in Jet.
        ''' </summary>
        Private Shared Function PuvodniVDatabazi(radek As DataRow, sloupce As List(Of JetSql.Sloupec), klic As JetSql.Sloupec, tabulka As String, spojeni As OleDbConnection) As Boolean
            ' Without a key the WHERE itself compares every original value.
            If klic Is Nothing OrElse Not radek.Table.Columns.Contains(klic.Jmeno) Then Return True
            Dim cteni As New OleDbCommand("SELECT * FROM " & tabulka & " WHERE [" & klic.Jmeno & "] = ?", spojeni)
            cteni.Parameters.AddWithValue("?", radek(klic.Jmeno, DataRowVersion.Original))
            Using ctenar = cteni.ExecuteReader()
                ' A row that is gone is caught by the command affecting no row.
                If Not ctenar.Read() Then Return True
                For Each sloupec In sloupce.FindAll(Function(s) radek.Table.Columns.Contains(s.Jmeno) AndAlso Not s.Typ.Trim().Equals("TEXT", StringComparison.OrdinalIgnoreCase))
                    Dim ulozena = ctenar(sloupec.Jmeno)
                    Dim typ = radek.Table.Columns(sloupec.Jmeno).DataType
                    ' The stored value as the row's column holds it, so both pass the same conversion.
                    If Not IsDBNull(ulozena) AndAlso typ IsNot GetType(Object) AndAlso TypeOf ulozena Is IConvertible Then
                        Try
                            ulozena = Convert.ChangeType(ulozena, typ, Globalization.CultureInfo.InvariantCulture)
                        Catch ex As Exception When TypeOf ex Is InvalidCastException OrElse TypeOf ex Is FormatException OrElse TypeOf ex Is OverflowException
                        End Try
                    End If
                    Dim a = JetSql.HodnotaProSqlite(sloupec.Hodnota(ulozena))
                    Dim b = JetSql.HodnotaProSqlite(sloupec.Hodnota(radek(sloupec.Jmeno, DataRowVersion.Original)))
                    If IsDBNull(a) OrElse IsDBNull(b) Then
                        If IsDBNull(a) <> IsDBNull(b) Then Return False
                    ElseIf TypeOf a Is String AndAlso TypeOf b Is String Then
                        If Not String.Equals(CStr(a), CStr(b), StringComparison.CurrentCultureIgnoreCase) Then Return False
                    ElseIf Not a.Equals(b) Then
                        Return False
                    End If
                Next
            End Using
            Return True
        End Function

        ''' <summary>WHERE for the row as it was read: its key, or every original value where there is none.</summary>
        Private Shared Function PodminkaRadku(radek As DataRow, sloupce As List(Of JetSql.Sloupec), klic As JetSql.Sloupec, prikaz As OleDbCommand) As String
            If klic IsNot Nothing AndAlso radek.Table.Columns.Contains(klic.Jmeno) Then
                prikaz.Parameters.AddWithValue("?", radek(klic.Jmeno, DataRowVersion.Original))
                Return "[" & klic.Jmeno & "] = ?"
            End If
            Dim casti As New List(Of String)
            For Each sloupec In sloupce.FindAll(Function(s) radek.Table.Columns.Contains(s.Jmeno))
                Dim puvodni = sloupec.Hodnota(radek(sloupec.Jmeno, DataRowVersion.Original))
                prikaz.Parameters.AddWithValue("?", puvodni)
                prikaz.Parameters.AddWithValue("?", puvodni)
                casti.Add("([" & sloupec.Jmeno & "] = ? OR ([" & sloupec.Jmeno & "] IS NULL AND ? IS NULL))")
            Next
            Return String.Join(" AND ", casti)
        End Function
    End Class

End Namespace
