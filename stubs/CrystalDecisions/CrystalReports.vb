' Stand-in for the Crystal Reports runtime (CrystalDecisions.*), a report renderer that is not rebuilt:
' the report classes keep the data and parameters they are given, and the viewer shows the data rows in
' a grid (picture columns as images), titled with the report's name and its parameters. There are no
' .rpt layouts and no printing.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace Global.CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits Component

        Private _jmeno As String = ""
        Private ReadOnly _definice As New ReportDefinition()

        ''' <summary>The data set with SetDataSource; the viewer shows its first table.</summary>
        Public ReadOnly Property Data As DataTable
        ''' <summary>The parameter values with SetParameterValue, by name.</summary>
        Public ReadOnly Property Parametry As New Dictionary(Of String, Object)

        Public Overridable Property ResourceName As String
            Get
                Return _jmeno
            End Get
            Set(value As String)
                _jmeno = value
            End Set
        End Property

        Public Overridable Property NewGenerator As Boolean

        Public Overridable Property FullResourceName As String
            Get
                Return _jmeno
            End Get
            Set(value As String)
                _jmeno = value
            End Set
        End Property

        Public ReadOnly Property ReportDefinition As ReportDefinition
            Get
                Return _definice
            End Get
        End Property

        ''' <summary>Names the report by its .rpt file; the stand-in has no layouts to read.</summary>
        Public Overridable Sub Load(filename As String)
            _jmeno = IO.Path.GetFileName(filename.Replace("\"c, "/"c))
        End Sub

        Public Sub SetDataSource(dataSource As DataTable)
            _Data = dataSource
        End Sub

        Public Sub SetDataSource(dataSource As DataSet)
            _Data = If(dataSource.Tables.Count > 0, dataSource.Tables(0), Nothing)
        End Sub

        Public Sub SetParameterValue(name As String, val As Object)
            Parametry(name) = val
        End Sub

        Public Sub Close()
            _Data = Nothing
            Parametry.Clear()
        End Sub
    End Class

    Public Class ReportClass
        Inherits ReportDocument
    End Class

    Public Class ReportDefinition
        Public ReadOnly Property Sections As New Sections()
    End Class

    ''' <summary>The sections of a report by position, made as they are asked for.</summary>
    Public Class Sections
        Private ReadOnly _sekce As New List(Of Section)

        Default Public ReadOnly Property Item(index As Integer) As Section
            Get
                While _sekce.Count <= index
                    _sekce.Add(New Section("Section" & (_sekce.Count + 1)))
                End While
                Return _sekce(index)
            End Get
        End Property
    End Class

    Public Class Section
        Public Sub New(name As String)
            Me.Name = name
        End Sub

        Public ReadOnly Property Name As String
        Public Property Height As Integer
    End Class

End Namespace

Namespace Global.CrystalDecisions.Shared

    Public Class ExportOptions
    End Class

    Public Class RequestContext
    End Class

End Namespace

Namespace Global.CrystalDecisions.ReportSource

    Public Interface ICachedReport
        Property IsCacheable As Boolean
        Property ShareDBLogonInfo As Boolean
        Property CacheTimeOut As TimeSpan
        Function CreateReport() As CrystalReports.Engine.ReportDocument
        Function GetCustomizedCacheKey(request As [Shared].RequestContext) As String
    End Interface

    Public Class CachedReportConstants
        Public Shared ReadOnly DEFAULT_TIMEOUT As New TimeSpan(0, 0, 0)
    End Class

End Namespace

Namespace Global.CrystalDecisions.Windows.Forms

    ''' <summary>
    ''' The report viewer: the report's name and parameters above a grid of its data rows. Text parameters
    ''' take a line each, the others share one line as "name = value". Picture columns (Byte()) show
    ''' their images, scaled to at most 100 points high.
    ''' </summary>
    Public Class CrystalReportViewer
        Inherits UserControl

        Private Const VyskaObrazku As Integer = 100
        Private ReadOnly _nadpis As New Label With {.Dock = DockStyle.Top, .AutoSize = True, .Font = New Font("Arial", 11, FontStyle.Bold), .Padding = New Padding(4)}
        Private ReadOnly _mrizka As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False,
                                                            .RowHeadersVisible = False, .AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCells}
        Private ReadOnly _obrazky As New Dictionary(Of Byte(), Image)
        Private _zdroj As Object

        Public Sub New()
            Controls.Add(_mrizka)
            Controls.Add(_nadpis)
            AddHandler _mrizka.CellFormatting, AddressOf FormatujObrazek
            AddHandler _mrizka.VisibleChanged, Sub() PrizpusobSloupce()
        End Sub

        Public ReadOnly Property Mrizka As DataGridView
            Get
                Return _mrizka
            End Get
        End Property

        Public Property ReportSource As Object
            Get
                Return _zdroj
            End Get
            Set(value As Object)
                _zdroj = value
                RefreshReport()
            End Set
        End Property

        Public Sub RefreshReport()
            ' Back to the first cell first: Mono's grid fails when the columns shrink under a scrolled view
            ' or a far-right current cell.
            If _mrizka.ColumnCount > 0 Then _mrizka.HorizontalScrollingOffset = 0
            If _mrizka.RowCount > 0 AndAlso _mrizka.ColumnCount > 0 Then _mrizka.CurrentCell = _mrizka(0, 0)
            _mrizka.DataSource = Nothing
            _mrizka.Columns.Clear()
            For Each obrazek In _obrazky.Values
                obrazek.Dispose()
            Next
            _obrazky.Clear()
            Dim sestava = TryCast(_zdroj, CrystalReports.Engine.ReportDocument)
            If sestava Is Nothing Then
                _nadpis.Text = ""
                Return
            End If
            Dim radky As New List(Of String) From {IO.Path.GetFileNameWithoutExtension(sestava.ResourceName)}
            Dim ostatni As New List(Of String)
            For Each parametr In sestava.Parametry
                If TypeOf parametr.Value Is String Then
                    If CStr(parametr.Value) <> "" Then radky.Add(CStr(parametr.Value))
                ElseIf parametr.Value IsNot Nothing AndAlso Not IsDBNull(parametr.Value) Then
                    ostatni.Add(parametr.Key & " = " & CStr(parametr.Value))
                End If
            Next
            If ostatni.Count > 0 Then radky.Add(String.Join(", ", ostatni))
            _nadpis.Text = String.Join(Environment.NewLine, radky)
            _mrizka.DataSource = sestava.Data
            If sestava.Data Is Nothing Then Return
            For Each sloupec As DataColumn In sestava.Data.Columns
                If sloupec.DataType Is GetType(Byte()) AndAlso Not _mrizka.Columns.Contains(sloupec.ColumnName) Then
                    _mrizka.Columns.Add(New DataGridViewImageColumn With {.Name = sloupec.ColumnName, .HeaderText = sloupec.ColumnName, .DataPropertyName = sloupec.ColumnName})
                End If
            Next
            PrizpusobSloupce()
        End Sub

        ''' <summary>
        ''' Once the grid is on screen: picture columns move to the place of their data column, and
        ''' columns and rows take the size of their content.
        ''' </summary>
        Private Sub PrizpusobSloupce()
            If Not (_mrizka.Visible AndAlso _mrizka.IsHandleCreated) Then Return
            Dim data = TryCast(_mrizka.DataSource, DataTable)
            For Each sloupec In _mrizka.Columns.OfType(Of DataGridViewImageColumn)().ToList()
                If data IsNot Nothing AndAlso data.Columns.Contains(sloupec.Name) Then sloupec.DisplayIndex = Math.Min(data.Columns(sloupec.Name).Ordinal, _mrizka.Columns.Count - 1)
            Next
            _mrizka.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells)
            _mrizka.AutoResizeRows(DataGridViewAutoSizeRowsMode.AllCells)
        End Sub

        ''' <summary>Shows a picture column's bytes as the image (empty when there is none).</summary>
        Private Sub FormatujObrazek(sender As Object, e As DataGridViewCellFormattingEventArgs)
            If e.ColumnIndex < 0 OrElse Not TypeOf _mrizka.Columns(e.ColumnIndex) Is DataGridViewImageColumn Then Return
            Dim bajty = TryCast(e.Value, Byte())
            If bajty Is Nothing Then
                e.Value = Nothing
            Else
                If Not _obrazky.ContainsKey(bajty) Then
                    Using proud As New IO.MemoryStream(bajty), puvodni = Image.FromStream(proud)
                        Dim meritko = Math.Min(1.0, VyskaObrazku / puvodni.Height)
                        _obrazky(bajty) = New Bitmap(puvodni, Math.Max(1, CInt(puvodni.Width * meritko)), Math.Max(1, CInt(puvodni.Height * meritko)))
                    End Using
                End If
                e.Value = _obrazky(bajty)
            End If
            e.FormattingApplied = True
        End Sub
    End Class

End Namespace
