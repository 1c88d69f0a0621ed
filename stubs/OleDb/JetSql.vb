' Stand-in for the Jet 4.0 OLE DB provider (System.Data.OleDb): what Jet does that SQLite does not.
' Translates the Jet SQL the program sends (DELETE *, True/False, #m/d/yyyy#, + and & joining text,
' ORDER BY in Czech order, text set into a Date/Time column), registers Jet's functions (SWITCH, STR,
' INSTR, MID, CHR, YEAR, MONTH, DATEDIFF, FORMAT, CDATE) and a case-insensitive Czech NOCASE
' collation, converts values both ways (Yes/No as 1/0, dates as "yyyy-MM-dd HH:mm:ss" text) and gives
' result columns the types Jet would.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend Module JetSql

        Friend ReadOnly Cestina As CultureInfo = CultureInfo.GetCultureInfo("cs-CZ")
        Private Const FormatDatumu As String = "yyyy-MM-dd HH:mm:ss"
        Private ReadOnly Preklady As New Concurrent.ConcurrentDictionary(Of String, String)
        Private _registrovano As Boolean

        Friend Sub Registrovat()
            If _registrovano Then Return
            For Each typ In {GetType(CeskeRazeni), GetType(JetSwitch), GetType(JetStr), GetType(JetInStr2), GetType(JetInStr3),
                             GetType(JetMid), GetType(JetChr), GetType(JetYear), GetType(JetMonth), GetType(JetDateDiff), GetType(JetFormat), GetType(JetCDate)}
                SqliteFunction.RegisterFunction(typ)
            Next
            _registrovano = True
        End Sub

#Region "Translation"

        Private Enum Druh
            Mezera
            Text
            Datum
            Slovo
            Cislo
            Znak
        End Enum

        Private Class Token
            Public Druh As Druh
            Public Text As String
            Public Sub New(druh As Druh, text As String)
                Me.Druh = druh
                Me.Text = text
            End Sub
            Public Function Je(ParamArray texty() As String) As Boolean
                Return texty.Any(Function(t) String.Equals(t, Text, StringComparison.OrdinalIgnoreCase))
            End Function
        End Class

        Private ReadOnly Vzor As New Regex("\s+|'(?:[^']|'')*'|#[^#]*#|\[[^\]]*\]|[\p{L}_][\p{L}\p{N}_]*|\d+(?:\.\d+)?|<>|<=|>=|\|\||.", RegexOptions.Compiled)

        Private Function Tokeny(sql As String) As List(Of Token)
            Dim vysledek As New List(Of Token)
            For Each shoda As Match In Vzor.Matches(sql)
                Dim t = shoda.Value
                Dim druh As Druh
                If Char.IsWhiteSpace(t(0)) Then
                    druh = Druh.Mezera
                ElseIf t(0) = "'"c Then
                    druh = Druh.Text
                ElseIf t(0) = "#"c AndAlso t.Length > 1 Then
                    druh = Druh.Datum
                ElseIf Char.IsLetter(t(0)) OrElse t(0) = "_"c OrElse t(0) = "["c Then
                    druh = Druh.Slovo
                ElseIf Char.IsDigit(t(0)) Then
                    druh = Druh.Cislo
                Else
                    druh = Druh.Znak
                End If
                vysledek.Add(New Token(druh, t))
            Next
            Return vysledek
        End Function

        ''' <summary>The SQLite text for a Jet SQL text.</summary>
        Friend Function Preloz(sql As String) As String
            Return Preklady.GetOrAdd(sql, AddressOf Preved)
        End Function

        Private Function Preved(sql As String) As String
            Dim t = Tokeny(sql)
            For i = 0 To t.Count - 1
                Dim pred = Predchozi(t, i)
                Select Case t(i).Druh
                    Case Druh.Datum
                        t(i) = New Token(Druh.Text, "'" & JetDatum(t(i).Text.Trim("#"c)).ToString(FormatDatumu, CultureInfo.InvariantCulture) & "'")
                    Case Druh.Slovo
                        If t(i).Je("True", "False") AndAlso Not (pred >= 0 AndAlso t(pred).Text = ".") AndAlso Not JeVolani(t, i) Then
                            ' True becomes 1 here, while Jet's True is -1, so arithmetic on it, or
                            ' a test against -1, gives other results than in Jet.
                            t(i) = New Token(Druh.Cislo, If(t(i).Je("True"), "1", "0"))
                        End If
                    Case Druh.Znak
                        If t(i).Text = "*" AndAlso pred >= 0 AndAlso t(pred).Je("DELETE") Then
                            t(i) = New Token(Druh.Mezera, "")
                        ElseIf t(i).Text = "+" Then
                            t(i) = New Token(Druh.Znak, "||")
                        End If
                End Select
            Next
            SpojAmpersandy(t)
            RadPoCesku(t)
            Return String.Concat(t.Select(Function(x) x.Text))
        End Function

        Private Function Predchozi(t As List(Of Token), i As Integer) As Integer
            Dim j = i - 1
            While j >= 0 AndAlso t(j).Druh = Druh.Mezera
                j -= 1
            End While
            Return j
        End Function

        Private Function JeVolani(t As List(Of Token), i As Integer) As Boolean
            Dim j = i + 1
            While j < t.Count AndAlso t(j).Druh = Druh.Mezera
                j += 1
            End While
            Return j < t.Count AndAlso t(j).Text = "("
        End Function

        Private ReadOnly HraniceVlevo As String() = {",", "=", "<>", "<", ">", "<=", ">=", "SELECT", "SET", "WHERE", "AND", "OR", "NOT", "ON", "WHEN", "THEN", "ELSE", "BY", "HAVING", "DISTINCT"}
        Private ReadOnly HraniceVpravo As String() = {",", "=", "<>", "<", ">", "<=", ">=", "AS", "FROM", "WHERE", "AND", "OR", "ORDER", "GROUP", "WHEN", "THEN", "ELSE", "END", "HAVING"}

        ''' <summary>Jet's "a &amp; b" joins text and reads Null as "": COALESCE(a,'') || COALESCE(b,'').</summary>
        Private Sub SpojAmpersandy(t As List(Of Token))
            Do
                Dim k = t.FindIndex(Function(x) x.Druh = Druh.Znak AndAlso x.Text = "&")
                If k < 0 Then Return
                ' Start of the first operand.
                Dim zacatek = k - 1, hloubka = 0
                While zacatek >= 0
                    Dim x = t(zacatek)
                    If x.Text = ")" Then
                        hloubka += 1
                    ElseIf x.Text = "(" Then
                        If hloubka = 0 Then Exit While
                        hloubka -= 1
                    ElseIf hloubka = 0 AndAlso x.Je(HraniceVlevo) Then
                        Exit While
                    End If
                    zacatek -= 1
                End While
                zacatek += 1
                ' Operands up to the end of the chain.
                Dim operandy As New List(Of String)
                Dim konec = zacatek, odkud = zacatek
                hloubka = 0
                While konec <= t.Count
                    Dim x = If(konec < t.Count, t(konec), Nothing)
                    If x Is Nothing OrElse (hloubka = 0 AndAlso (x.Text = ")" OrElse x.Je(HraniceVpravo) OrElse x.Text = "&")) Then
                        operandy.Add(String.Concat(t.Skip(odkud).Take(konec - odkud).Select(Function(y) y.Text)))
                        If x Is Nothing OrElse x.Text <> "&" Then Exit While
                        odkud = konec + 1
                    ElseIf x.Text = "(" Then
                        hloubka += 1
                    ElseIf x.Text = ")" Then
                        hloubka -= 1
                    End If
                    konec += 1
                End While
                ' When every operand is Null, Jet's & gives Null, but this COALESCE chain gives an
                ' empty string.
                Dim spojeni = String.Join(" || ", operandy.Select(Function(o) "COALESCE(" & o.Trim() & ", '')"))
                t.RemoveRange(zacatek, konec - zacatek)
                t.Insert(zacatek, New Token(Druh.Znak, " " & spojeni & " "))
            Loop
        End Sub

        ''' <summary>Plain column names after ORDER BY sort case-insensitively in Czech order, as in Jet.</summary>
        Private Sub RadPoCesku(t As List(Of Token))
            Dim i = 0
            While i < t.Count
                If t(i).Je("BY") AndAlso Predchozi(t, i) >= 0 AndAlso t(Predchozi(t, i)).Je("ORDER") Then
                    Dim j = i + 1
                    While j < t.Count AndAlso Not t(j).Text = ")"
                        If t(j).Druh = Druh.Slovo AndAlso Not t(j).Je("ASC", "DESC") Then
                            Dim k = j
                            While k + 2 < t.Count AndAlso t(k + 1).Text = "." AndAlso t(k + 2).Druh = Druh.Slovo
                                k += 2
                            End While
                            ' Only plain column names get the collation. An expression or a column
                            ' number after ORDER BY keeps SQLite's binary, case-sensitive order,
                            ' unlike Jet, which sorts all text in the database's sort order.
                            t.Insert(k + 1, New Token(Druh.Mezera, " COLLATE NOCASE"))
                            j = k + 1
                        End If
                        j += 1
                    End While
                    i = j
                End If
                i += 1
            End While
        End Sub

        ''' <summary>
        ''' Jet stores text assigned to a Date/Time column as a date (e.g. SET DatumNarozeni = '1.1.' &amp;
        ''' YEAR(DatumNarozeni)), so in an UPDATE such an assignment goes through CDATE.
        ''' </summary>
        Friend Function DatumyVUpdate(sql As String, spojeni As OleDbConnection) As String
            Dim t = Tokeny(sql)
            Dim slova = t.Where(Function(x) x.Druh <> Druh.Mezera).ToList()
            If slova.Count < 2 OrElse Not slova(0).Je("UPDATE") Then Return sql
            Dim datumy = SloupceTabulky(spojeni, slova(1).Text).Where(Function(s) CilovyTyp(s.Typ) Is GetType(DateTime)).Select(Function(s) s.Jmeno).ToArray()
            Dim hloubka = 0, vSet = False, i = 0
            While i < t.Count
                Dim x = t(i)
                If x.Text = "(" Then hloubka += 1
                If x.Text = ")" Then hloubka -= 1
                If hloubka = 0 AndAlso x.Je("SET") Then vSet = True
                If hloubka = 0 AndAlso x.Je("WHERE") Then Exit While
                If vSet AndAlso hloubka = 0 AndAlso x.Druh = Druh.Slovo AndAlso x.Je(datumy) Then
                    Dim rovnitko = i + 1
                    While rovnitko < t.Count AndAlso t(rovnitko).Druh = Druh.Mezera
                        rovnitko += 1
                    End While
                    If rovnitko < t.Count AndAlso t(rovnitko).Text = "=" Then
                        Dim konec = rovnitko + 1, h = 0
                        While konec < t.Count AndAlso Not (h = 0 AndAlso (t(konec).Text = "," OrElse t(konec).Je("WHERE")))
                            If t(konec).Text = "(" Then h += 1
                            If t(konec).Text = ")" Then h -= 1
                            konec += 1
                        End While
                        t.Insert(konec, New Token(Druh.Znak, ")"))
                        t.Insert(rovnitko + 1, New Token(Druh.Znak, " CDATE("))
                        i = konec + 1
                    End If
                End If
                i += 1
            End While
            Return String.Concat(t.Select(Function(y) y.Text))
        End Function

        ''' <summary>A Jet date literal, #m/d/yyyy# with an optional time.</summary>
        Private Function JetDatum(text As String) As DateTime
            Return DateTime.Parse(text, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>The first table after the top-level FROM of a SELECT: the table the command builder writes.</summary>
        Friend Function ZakladniTabulka(sql As String) As String
            Dim t = Tokeny(sql).Where(Function(x) x.Druh <> Druh.Mezera).ToList()
            Dim hloubka = 0
            For i = 0 To t.Count - 2
                If t(i).Text = "(" Then hloubka += 1
                If t(i).Text = ")" Then hloubka -= 1
                If hloubka = 0 AndAlso t(i).Je("FROM") Then Return t(i + 1).Text
            Next
            Throw New InvalidOperationException("Dynamic SQL generation is not supported against a SelectCommand that does not return any base table information.")
        End Function

#End Region

#Region "Tables and values"

        Friend Class Sloupec
            Public Jmeno As String
            Public Typ As String
            Public Klic As Boolean

            ''' <summary>The value to store; a Yes/No column holds 1 or 0, never Null, as in Jet.</summary>
            Public Function Hodnota(v As Object) As Object
                If CilovyTyp(Typ) Is GetType(Boolean) Then Return If(v Is Nothing OrElse IsDBNull(v) OrElse Not CBool(v), 0, 1)
                Return v
            End Function
        End Class

        Friend Function SloupceTabulky(spojeni As OleDbConnection, tabulka As String) As List(Of Sloupec)
            Dim vysledek As New List(Of Sloupec)
            Using prikaz = spojeni.Sqlite.CreateCommand()
                prikaz.CommandText = "PRAGMA table_info(" & tabulka & ")"
                Using ctenar = prikaz.ExecuteReader()
                    While ctenar.Read()
                        vysledek.Add(New Sloupec With {.Jmeno = CStr(ctenar("name")), .Typ = CStr(ctenar("type")), .Klic = CLng(ctenar("pk")) > 0})
                    End While
                End Using
            End Using
            If vysledek.Count = 0 Then Throw New InvalidOperationException("The Microsoft Jet database engine cannot find the input table or query '" & tabulka & "'.")
            Return vysledek
        End Function

        ''' <summary>A value as SQLite stores it.</summary>
        Friend Function HodnotaProSqlite(v As Object) As Object
            If v Is Nothing OrElse IsDBNull(v) Then Return DBNull.Value
            Select Case Type.GetTypeCode(v.GetType())
                Case TypeCode.Boolean
                    Return If(CBool(v), 1L, 0L)
                Case TypeCode.DateTime
                    Return CDate(v).ToString(FormatDatumu, CultureInfo.InvariantCulture)
                Case TypeCode.Single
                    Return CDbl(CDec(CSng(v)))
                Case TypeCode.Decimal
                    Return CDbl(v)
                Case TypeCode.Char
                    Return v.ToString()
                Case TypeCode.Byte, TypeCode.SByte, TypeCode.Int16, TypeCode.Int32, TypeCode.UInt16, TypeCode.UInt32, TypeCode.Int64
                    Return Convert.ToInt64(v)
            End Select
            Return v
        End Function

        ''' <summary>The .NET type Jet gives a column of this declared type; Nothing for an expression.</summary>
        Friend Function CilovyTyp(deklarace As String) As Type
            Dim d = Regex.Replace(If(deklarace, ""), "\(.*", "").Trim().ToUpperInvariant()
            Select Case d
                Case "" : Return Nothing
                Case "COUNTER", "AUTOINCREMENT", "INTEGER", "INT", "LONG" : Return GetType(Integer)
                Case "SMALLINT", "SHORT" : Return GetType(Short)
                Case "BYTE", "TINYINT" : Return GetType(Byte)
                Case "SINGLE", "REAL" : Return GetType(Single)
                Case "DOUBLE", "FLOAT", "NUMERIC" : Return GetType(Double)
                Case "CURRENCY", "MONEY", "DECIMAL" : Return GetType(Decimal)
                Case "YESNO", "BIT", "BOOLEAN", "LOGICAL" : Return GetType(Boolean)
                Case "DATETIME", "DATE", "TIME" : Return GetType(DateTime)
            End Select
            Return GetType(String)
        End Function

        ''' <summary>A date from a stored value: a DateTime, ISO text or a Czech date such as "31.12.2019".</summary>
        Friend Function NaDatum(v As Object) As Object
            If TypeOf v Is DateTime Then Return v
            If TypeOf v Is String Then
                Dim d As DateTime
                If DateTime.TryParseExact(CStr(v), {FormatDatumu, "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss.FFFFFFF"}, CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
                If DateTime.TryParse(CStr(v), Cestina, DateTimeStyles.None, d) Then Return d
            End If
            Return Nothing
        End Function

        Private Function Preved(v As Object, typ As Type) As Object
            If IsDBNull(v) Then Return v
            If typ Is GetType(DateTime) Then
                Dim d = NaDatum(v)
                If d Is Nothing Then Throw New FormatException()
                Return d
            End If
            If typ Is GetType(Boolean) AndAlso TypeOf v Is String Then Return CBool(v)
            If typ Is GetType(String) AndAlso TypeOf v Is Double Then Return CDbl(v).ToString(CultureInfo.InvariantCulture)
            Return Convert.ChangeType(v, typ, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>Reads the whole result into the table, with the column types Jet gives.</summary>
        Friend Sub Nacti(ctenar As SqliteDataReader, tabulka As DataTable)
            Dim pocet = ctenar.FieldCount
            If pocet = 0 Then Return
            Dim radky As New List(Of Object())
            While ctenar.Read()
                Dim hodnoty(pocet - 1) As Object
                For i = 0 To pocet - 1
                    Try
                        hodnoty(i) = ctenar.GetValue(i)
                    Catch ex As FormatException
                        hodnoty(i) = ctenar.GetString(i)
                    End Try
                Next
                radky.Add(hodnoty)
            End While
            For i = 0 To pocet - 1
                Dim sloupec = i
                Dim typ = CilovyTyp(ctenar.GetDataTypeName(i))
                Dim hodnoty = radky.Select(Function(r) r(sloupec)).Where(Function(v) Not IsDBNull(v)).ToList()
                If typ Is Nothing Then typ = OdhadniTyp(hodnoty)
                Try
                    For Each r In radky
                        r(i) = Preved(r(i), typ)
                    Next
                Catch ex As Exception When TypeOf ex Is FormatException OrElse TypeOf ex Is InvalidCastException OrElse TypeOf ex Is OverflowException
                    typ = GetType(Object)
                End Try
                Dim jmeno = ctenar.GetName(i), n = 0
                While tabulka.Columns.Contains(If(n = 0, jmeno, jmeno & n))
                    n += 1
                End While
                tabulka.Columns.Add(If(n = 0, jmeno, jmeno & n), typ)
            Next
            tabulka.BeginLoadData()
            For Each r In radky
                tabulka.LoadDataRow(r, True)
            Next
            tabulka.EndLoadData()
        End Sub

        ''' <summary>The type of a computed column, from the values it holds.</summary>
        Private Function OdhadniTyp(hodnoty As List(Of Object)) As Type
            If hodnoty.Count = 0 Then Return GetType(Object)
            If hodnoty.All(Function(v) TypeOf v Is Long) Then
                Return If(hodnoty.All(Function(v) CLng(v) >= Integer.MinValue AndAlso CLng(v) <= Integer.MaxValue), GetType(Integer), GetType(Long))
            End If
            If hodnoty.All(Function(v) TypeOf v Is Long OrElse TypeOf v Is Double) Then Return GetType(Double)
            If hodnoty.All(Function(v) TypeOf v Is String) Then
                ' An expression column whose text all has the form yyyy-MM-dd HH:mm:ss is typed
                ' DateTime here, even where Jet would return that text as String.
                If hodnoty.All(Function(v) Regex.IsMatch(CStr(v), "^\d{4}-\d{2}-\d{2} \d{2}:\d{2}:\d{2}$")) Then Return GetType(DateTime)
                Return GetType(String)
            End If
            Return hodnoty(0).GetType()
        End Function

#End Region

    End Module

#Region "Jet functions and collation"

    ''' <summary>Text compares and sorts without case, in Czech order, as in Jet.</summary>
    <SqliteFunction(Name:="NOCASE", FuncType:=FunctionType.Collation)>
    Friend Class CeskeRazeni
        Inherits SqliteFunction
        Public Overrides Function Compare(param1 As String, param2 As String) As Integer
            ' This order is used only where text is compared under COLLATE NOCASE. A plain WHERE a
            ' = 'x' keeps SQLite's case-sensitive comparison unless the column itself uses NOCASE,
            ' while Jet ignores case in every text comparison.
            Return String.Compare(param1, param2, JetSql.Cestina, CompareOptions.IgnoreCase)
        End Function
    End Class

    <SqliteFunction(Name:="SWITCH", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Friend Class JetSwitch
        Inherits SqliteFunction
        Public Overrides Function Invoke(args() As Object) As Object
            For i = 0 To args.Length - 2 Step 2
                If Not IsDBNull(args(i)) AndAlso CDbl(args(i)) <> 0 Then Return args(i + 1)
            Next
            Return DBNull.Value
        End Function
    End Class

    <SqliteFunction(Name:="STR", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetStr
        Inherits SqliteFunction
        Public Overrides Function Invoke(args() As Object) As Object
            If IsDBNull(args(0)) Then Return DBNull.Value
            Return Str(If(TypeOf args(0) Is String, Double.Parse(CStr(args(0)), CultureInfo.InvariantCulture), args(0)))
        End Function
    End Class

    <SqliteFunction(Name:="INSTR", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class JetInStr2
        Inherits SqliteFunction
        Public Overrides Function Invoke(args() As Object) As Object
            If IsDBNull(args(0)) OrElse IsDBNull(args(1)) Then Return DBNull.Value
            Return InStr(CStr(args(0)), CStr(args(1)), CompareMethod.Text)
        End Function
    End Class

    <SqliteFunction(Name:="INSTR", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Friend Class JetInStr3
        Inherits SqliteFunction
        Public Overrides Function Invoke(args() As Object) As Object
            If args.Any(Function(a) IsDBNull(a)) Then Return DBNull.Value
            Return InStr(CInt(args(0)), CStr(args(1)), CStr(args(2)), CompareMethod.Text)
        End Function
    End Class

    <SqliteFunction(Name:="MID", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Friend Class JetMid
        Inherits SqliteFunction
        Public Overrides Function Invoke(args() As Object) As Object
            If IsDBNull(args(0)) Then Return DBNull.Value
            If args.Length > 2 Then Return Mid(CStr(args(0)), CInt(args(1)), CInt(args(2)))
            Return Mid(CStr(args(0)), CInt(args(1)))
        End Function
    End Class

    <SqliteFunction(Name:="CHR", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetChr
        Inherits SqliteFunction
        Public Overrides Function Invoke(args() As Object) As Object
            Return ChrW(CInt(args(0))).ToString()
        End Function
    End Class

    <SqliteFunction(Name:="YEAR", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetYear
        Inherits SqliteFunction
        Public Overrides Function Invoke(args() As Object) As Object
            Dim d = JetSql.NaDatum(args(0))
            Return If(d Is Nothing, DBNull.Value, CObj(CDate(d).Year))
        End Function
    End Class

    <SqliteFunction(Name:="MONTH", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetMonth
        Inherits SqliteFunction
        Public Overrides Function Invoke(args() As Object) As Object
            Dim d = JetSql.NaDatum(args(0))
            Return If(d Is Nothing, DBNull.Value, CObj(CDate(d).Month))
        End Function
    End Class

    <SqliteFunction(Name:="DATEDIFF", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Friend Class JetDateDiff
        Inherits SqliteFunction
        Public Overrides Function Invoke(args() As Object) As Object
            Dim od = JetSql.NaDatum(args(1)), doDne = JetSql.NaDatum(args(2))
            If od Is Nothing OrElse doDne Is Nothing Then Return DBNull.Value
            Return DateDiff(CStr(args(0)), CDate(od), CDate(doDne))
        End Function
    End Class

    <SqliteFunction(Name:="CDATE", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetCDate
        Inherits SqliteFunction
        Public Overrides Function Invoke(args() As Object) As Object
            Dim d = JetSql.NaDatum(args(0))
            ' Text that cannot be read as a date comes back unchanged here, whereas Jet's CDATE
            ' raises a type mismatch.
            Return If(d Is Nothing, args(0), JetSql.HodnotaProSqlite(d))
        End Function
    End Class

    <SqliteFunction(Name:="FORMAT", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class JetFormat
        Inherits SqliteFunction
        Public Overrides Function Invoke(args() As Object) As Object
            If IsDBNull(args(0)) Then Return DBNull.Value
            Dim cislo As Double
            If TypeOf args(0) Is String AndAlso Double.TryParse(CStr(args(0)), NumberStyles.Float, CultureInfo.InvariantCulture, cislo) Then Return Format(cislo, CStr(args(1)))
            Return Format(args(0), CStr(args(1)))
        End Function
    End Class

#End Region

End Namespace
