Option Strict Off
Option Explicit On

''' <summary>Typed DataSet of table CiselnikRS (members of the fishery guard).</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.ComponentModel.ToolboxItem(True)>
Partial Public Class CiselnikRSDataSet
    Inherits Global.System.Data.DataSet

    Private tableCiselnikRS As CiselnikRSDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "CiselnikRSDataSet"
        Me.tableCiselnikRS = New CiselnikRSDataTable()
        MyBase.Tables.Add(Me.tableCiselnikRS)
    End Sub

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property CiselnikRS() As CiselnikRSDataTable
        Get
            Return Me.tableCiselnikRS
        End Get
    End Property

    Partial Public Class CiselnikRSDataTable
        Inherits Global.System.Data.TypedTableBase(Of CiselnikRSRow)

        Public Sub New()
            Me.TableName = "CiselnikRS"
            Dim columnID = MyBase.Columns.Add("ID", GetType(Integer))
            columnID.AutoIncrement = True
            columnID.AutoIncrementSeed = -1
            columnID.AutoIncrementStep = -1
            columnID.AllowDBNull = False
            columnID.Unique = True
            MyBase.Columns.Add("CisloRS", GetType(Integer))
            MyBase.Columns.Add("JmenoRS", GetType(String))
            MyBase.Columns.Add("Pusobnost", GetType(String))
            MyBase.Columns.Add("PlatiOd", GetType(Short))
            MyBase.Columns.Add("PlatiDo", GetType(Short))
            MyBase.Columns.Add("Poznamka", GetType(String))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {columnID}
        End Sub

        Public Function FindByID(ByVal ID As Integer) As CiselnikRSRow
            Return CType(Me.Rows.Find(New Object() {ID}), CiselnikRSRow)
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CiselnikRSDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CiselnikRSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CiselnikRSRow)
        End Function
    End Class

    Partial Public Class CiselnikRSRow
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

Namespace CiselnikRSDataSetTableAdapters

    '''<summary>
    '''Reads table CiselnikRS into CiselnikRSDataSet.CiselnikRS and writes the changes back.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class CiselnikRSTableAdapter
        Inherits TableAdapterZaklad(Of CiselnikRSDataSet.CiselnikRSDataTable)

        Public Sub New()
            MyBase.New("SELECT ID, CisloRS, JmenoRS, Pusobnost, PlatiOd, PlatiDo, Poznamka FROM CiselnikRS")
        End Sub
    End Class

    '''<summary>
    '''The adapters of CiselnikRSDataSet, as the form designers set them.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class TableAdapterManager
        Inherits TableAdapterManagerZaklad

        Public Property CiselnikRSTableAdapter() As CiselnikRSTableAdapter
    End Class

End Namespace
