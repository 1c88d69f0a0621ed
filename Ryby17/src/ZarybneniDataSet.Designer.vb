Option Strict Off
Option Explicit On

''' <summary>Typed DataSet of table Zarybneni (fish stocking).</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.ComponentModel.ToolboxItem(True)>
Partial Public Class ZarybneniDataSet
    Inherits Global.System.Data.DataSet

    Private tableZarybneni As ZarybneniDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "ZarybneniDataSet"
        Me.tableZarybneni = New ZarybneniDataTable()
        MyBase.Tables.Add(Me.tableZarybneni)
    End Sub

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property Zarybneni() As ZarybneniDataTable
        Get
            Return Me.tableZarybneni
        End Get
    End Property

    Partial Public Class ZarybneniDataTable
        Inherits Global.System.Data.TypedTableBase(Of ZarybneniRow)

        Public Sub New()
            Me.TableName = "Zarybneni"
            Dim columnID = MyBase.Columns.Add("ID", GetType(Integer))
            columnID.AutoIncrement = True
            columnID.AutoIncrementSeed = -1
            columnID.AutoIncrementStep = -1
            columnID.AllowDBNull = False
            columnID.Unique = True
            MyBase.Columns.Add("Rok", GetType(Short))
            MyBase.Columns.Add("Revir", GetType(Integer))
            MyBase.Columns.Add("Podrevir", GetType(Short))
            MyBase.Columns.Add("Ryba", GetType(String))
            MyBase.Columns.Add("Vek", GetType(String))
            MyBase.Columns.Add("RybaKS", GetType(Integer))
            MyBase.Columns.Add("RybaKG", GetType(Single))
            MyBase.Columns.Add("RybaCena", GetType(Single))
            MyBase.Columns.Add("Datum", GetType(Date))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {columnID}
        End Sub

        Public Function FindByID(ByVal ID As Integer) As ZarybneniRow
            Return CType(Me.Rows.Find(New Object() {ID}), ZarybneniRow)
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ZarybneniDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ZarybneniRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ZarybneniRow)
        End Function
    End Class

    Partial Public Class ZarybneniRow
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

Namespace ZarybneniDataSetTableAdapters

    '''<summary>
    '''Reads table Zarybneni into ZarybneniDataSet.Zarybneni and writes the changes back.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class ZarybneniTableAdapter
        Inherits TableAdapterZaklad(Of ZarybneniDataSet.ZarybneniDataTable)

        Public Sub New()
            MyBase.New("SELECT ID, Rok, Revir, Podrevir, Ryba, Vek, RybaKS, RybaKG, RybaCena, Datum FROM Zarybneni")
        End Sub
    End Class

    '''<summary>
    '''The adapters of ZarybneniDataSet, as the form designers set them.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class TableAdapterManager
        Inherits TableAdapterManagerZaklad

        Public Property ZarybneniTableAdapter() As ZarybneniTableAdapter
    End Class

End Namespace
