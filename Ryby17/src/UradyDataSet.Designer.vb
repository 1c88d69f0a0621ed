Option Strict Off
Option Explicit On

''' <summary>Typed DataSet of table CiselnikUrady (offices that issue state fishing licences).</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.ComponentModel.ToolboxItem(True)>
Partial Public Class UradyDataSet
    Inherits Global.System.Data.DataSet

    Private tableCiselnikUrady As CiselnikUradyDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "UradyDataSet"
        Me.tableCiselnikUrady = New CiselnikUradyDataTable()
        MyBase.Tables.Add(Me.tableCiselnikUrady)
    End Sub

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property CiselnikUrady() As CiselnikUradyDataTable
        Get
            Return Me.tableCiselnikUrady
        End Get
    End Property

    Partial Public Class CiselnikUradyDataTable
        Inherits Global.System.Data.TypedTableBase(Of CiselnikUradyRow)

        Public Sub New()
            Me.TableName = "CiselnikUrady"
            Dim columnID = MyBase.Columns.Add("ID", GetType(Integer))
            columnID.AutoIncrement = True
            columnID.AutoIncrementSeed = -1
            columnID.AutoIncrementStep = -1
            columnID.AllowDBNull = False
            columnID.Unique = True
            MyBase.Columns.Add("Urad", GetType(String))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {columnID}
        End Sub

        Public Function FindByID(ByVal ID As Integer) As CiselnikUradyRow
            Return CType(Me.Rows.Find(New Object() {ID}), CiselnikUradyRow)
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CiselnikUradyDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CiselnikUradyRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CiselnikUradyRow)
        End Function
    End Class

    Partial Public Class CiselnikUradyRow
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

Namespace UradyDataSetTableAdapters

    '''<summary>
    '''Reads table CiselnikUrady into UradyDataSet.CiselnikUrady and writes the changes back.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class CiselnikUradyTableAdapter
        Inherits TableAdapterZaklad(Of UradyDataSet.CiselnikUradyDataTable)

        Public Sub New()
            MyBase.New("SELECT ID, Urad FROM CiselnikUrady")
        End Sub
    End Class

    '''<summary>
    '''The adapters of UradyDataSet, as the form designers set them.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class TableAdapterManager
        Inherits TableAdapterManagerZaklad

        Public Property CiselnikUradyTableAdapter() As CiselnikUradyTableAdapter
    End Class

End Namespace
