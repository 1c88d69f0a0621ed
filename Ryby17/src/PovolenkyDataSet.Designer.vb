Option Strict Off
Option Explicit On

''' <summary>Typed DataSet of table Povolenky (issued permits).</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.ComponentModel.ToolboxItem(True)>
Partial Public Class PovolenkyDataSet
    Inherits Global.System.Data.DataSet

    Private tablePovolenky As PovolenkyDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "PovolenkyDataSet"
        Me.tablePovolenky = New PovolenkyDataTable()
        MyBase.Tables.Add(Me.tablePovolenky)
    End Sub

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property Povolenky() As PovolenkyDataTable
        Get
            Return Me.tablePovolenky
        End Get
    End Property

    Partial Public Class PovolenkyDataTable
        Inherits Global.System.Data.TypedTableBase(Of PovolenkyRow)

        Public Sub New()
            Me.TableName = "Povolenky"
            Dim columnID = MyBase.Columns.Add("ID", GetType(Integer))
            columnID.AutoIncrement = True
            columnID.AutoIncrementSeed = -1
            columnID.AutoIncrementStep = -1
            columnID.AllowDBNull = False
            columnID.Unique = True
            MyBase.Columns.Add("IDClena", GetType(Integer))
            MyBase.Columns.Add("Rok", GetType(Short))
            MyBase.Columns.Add("Drzitel", GetType(String))
            MyBase.Columns.Add("Kupon", GetType(String))
            MyBase.Columns.Add("Legitimace", GetType(Integer))
            MyBase.Columns.Add("Adresa", GetType(String))
            MyBase.Columns.Add("DatumNarozeni", GetType(Date))
            MyBase.Columns.Add("Vraceno", GetType(Boolean))
            MyBase.Columns.Add("ListekCislo", GetType(String))
            MyBase.Columns.Add("ListekVydal", GetType(String))
            MyBase.Columns.Add("ListekPlatnost", GetType(String))
            MyBase.Columns.Add("PovolenkuVydal", GetType(String))
            MyBase.Columns.Add("ZMO", GetType(String))
            MyBase.Columns.Add("PlatnostOd", GetType(Date))
            MyBase.Columns.Add("PlatnostDo", GetType(Date))
            MyBase.Columns.Add("DatumVydani", GetType(Date))
            MyBase.Columns.Add("Host", GetType(Boolean))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {columnID}
        End Sub

        Public Function FindByID(ByVal ID As Integer) As PovolenkyRow
            Return CType(Me.Rows.Find(New Object() {ID}), PovolenkyRow)
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New PovolenkyDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New PovolenkyRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(PovolenkyRow)
        End Function
    End Class

    Partial Public Class PovolenkyRow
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

Namespace PovolenkyDataSetTableAdapters

    '''<summary>
    '''Reads table Povolenky into PovolenkyDataSet.Povolenky and writes the changes back.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class PovolenkyTableAdapter
        Inherits TableAdapterZaklad(Of PovolenkyDataSet.PovolenkyDataTable)

        Public Sub New()
            MyBase.New("SELECT ID, IDClena, Rok, Drzitel, Kupon, Legitimace, Adresa, DatumNarozeni, Vraceno, ListekCislo, ListekVydal, ListekPlatnost, PovolenkuVydal, ZMO, PlatnostOd, PlatnostDo, DatumVydani, Host FROM Povolenky")
        End Sub
    End Class

    '''<summary>
    '''The adapters of PovolenkyDataSet, as the form designers set them.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class TableAdapterManager
        Inherits TableAdapterManagerZaklad

        Public Property PovolenkyTableAdapter() As PovolenkyTableAdapter
    End Class

End Namespace
