Option Strict Off
Option Explicit On

''' <summary>Typed DataSet of table Platby (payments).</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.ComponentModel.ToolboxItem(True)>
Partial Public Class PlatbyDataSet
    Inherits Global.System.Data.DataSet

    Private tablePlatby As PlatbyDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "PlatbyDataSet"
        Me.tablePlatby = New PlatbyDataTable()
        MyBase.Tables.Add(Me.tablePlatby)
    End Sub

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property Platby() As PlatbyDataTable
        Get
            Return Me.tablePlatby
        End Get
    End Property

    Partial Public Class PlatbyDataTable
        Inherits Global.System.Data.TypedTableBase(Of PlatbyRow)

        Public Sub New()
            Me.TableName = "Platby"
            Dim columnID = MyBase.Columns.Add("ID", GetType(Integer))
            columnID.AutoIncrement = True
            columnID.AutoIncrementSeed = -1
            columnID.AutoIncrementStep = -1
            columnID.AllowDBNull = False
            columnID.Unique = True
            MyBase.Columns.Add("IDClena", GetType(Integer))
            MyBase.Columns.Add("Rok", GetType(Short))
            MyBase.Columns.Add("TextPopis", GetType(String))
            MyBase.Columns.Add("CastkaPrijem", GetType(Single))
            MyBase.Columns.Add("CastkaVydej", GetType(Single))
            MyBase.Columns.Add("Datum", GetType(Date))
            MyBase.Columns.Add("PlatilPrevzal", GetType(String))
            MyBase.Columns.Add("Hotovost", GetType(Boolean))
            MyBase.Columns.Add("Doklad", GetType(String))
            MyBase.Columns.Add("Pokladni", GetType(String))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {columnID}
        End Sub

        Public Function FindByID(ByVal ID As Integer) As PlatbyRow
            Return CType(Me.Rows.Find(New Object() {ID}), PlatbyRow)
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New PlatbyDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New PlatbyRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(PlatbyRow)
        End Function
    End Class

    Partial Public Class PlatbyRow
        Inherits Global.System.Data.DataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property ID() As Integer
            Get
                Return CType(Me("ID"), Integer)
            End Get
            Set
                Me("ID") = value
            End Set
        End Property
    End Class
End Class

Namespace PlatbyDataSetTableAdapters

    '''<summary>
    '''Reads table Platby into PlatbyDataSet.Platby and writes the changes back.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class PlatbyTableAdapter
        Inherits TableAdapterZaklad(Of PlatbyDataSet.PlatbyDataTable)

        Public Sub New()
            MyBase.New("SELECT ID, IDClena, Rok, TextPopis, CastkaPrijem, CastkaVydej, Datum, PlatilPrevzal, Hotovost, Doklad, Pokladni FROM Platby")
        End Sub
    End Class

    '''<summary>
    '''The adapters of PlatbyDataSet, as the form designers set them.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class TableAdapterManager
        Inherits TableAdapterManagerZaklad

        Public Property PlatbyTableAdapter() As PlatbyTableAdapter
    End Class

End Namespace
