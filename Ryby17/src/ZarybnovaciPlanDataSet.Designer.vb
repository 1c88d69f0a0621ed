Option Strict Off
Option Explicit On

''' <summary>Typed DataSet of table ZarybnovaciPlan (the stocking plan).</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.ComponentModel.ToolboxItem(True)>
Partial Public Class ZarybnovaciPlanDataSet
    Inherits Global.System.Data.DataSet

    Private tableZarybnovaciPlan As ZarybnovaciPlanDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "ZarybnovaciPlanDataSet"
        Me.tableZarybnovaciPlan = New ZarybnovaciPlanDataTable()
        MyBase.Tables.Add(Me.tableZarybnovaciPlan)
    End Sub

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property ZarybnovaciPlan() As ZarybnovaciPlanDataTable
        Get
            Return Me.tableZarybnovaciPlan
        End Get
    End Property

    Partial Public Class ZarybnovaciPlanDataTable
        Inherits Global.System.Data.TypedTableBase(Of ZarybnovaciPlanRow)

        Public Sub New()
            Me.TableName = "ZarybnovaciPlan"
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
            Me.PrimaryKey = New Global.System.Data.DataColumn() {columnID}
        End Sub

        Public Function FindByID(ByVal ID As Integer) As ZarybnovaciPlanRow
            Return CType(Me.Rows.Find(New Object() {ID}), ZarybnovaciPlanRow)
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New ZarybnovaciPlanDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New ZarybnovaciPlanRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(ZarybnovaciPlanRow)
        End Function
    End Class

    Partial Public Class ZarybnovaciPlanRow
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

Namespace ZarybnovaciPlanDataSetTableAdapters

    '''<summary>
    '''Reads table ZarybnovaciPlan into ZarybnovaciPlanDataSet.ZarybnovaciPlan and writes the changes back.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class ZarybnovaciPlanTableAdapter
        Inherits TableAdapterZaklad(Of ZarybnovaciPlanDataSet.ZarybnovaciPlanDataTable)

        Public Sub New()
            MyBase.New("SELECT ID, Rok, Revir, Podrevir, Ryba, Vek, RybaKS FROM ZarybnovaciPlan")
        End Sub
    End Class

    '''<summary>
    '''The adapters of ZarybnovaciPlanDataSet, as the form designers set them.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class TableAdapterManager
        Inherits TableAdapterManagerZaklad

        Public Property ZarybnovaciPlanTableAdapter() As ZarybnovaciPlanTableAdapter
    End Class

End Namespace
