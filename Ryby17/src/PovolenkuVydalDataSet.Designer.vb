Option Strict Off
Option Explicit On

''' <summary>Typed DataSet of table CiselnikPovolenkuVydal (who issues permits).</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.ComponentModel.ToolboxItem(True)>
Partial Public Class PovolenkuVydalDataSet
    Inherits Global.System.Data.DataSet

    Private tableCiselnikPovolenkuVydal As CiselnikPovolenkuVydalDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "PovolenkuVydalDataSet"
        Me.tableCiselnikPovolenkuVydal = New CiselnikPovolenkuVydalDataTable()
        MyBase.Tables.Add(Me.tableCiselnikPovolenkuVydal)
    End Sub

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property CiselnikPovolenkuVydal() As CiselnikPovolenkuVydalDataTable
        Get
            Return Me.tableCiselnikPovolenkuVydal
        End Get
    End Property

    Partial Public Class CiselnikPovolenkuVydalDataTable
        Inherits Global.System.Data.TypedTableBase(Of CiselnikPovolenkuVydalRow)

        Public Sub New()
            Me.TableName = "CiselnikPovolenkuVydal"
            Dim columnID = MyBase.Columns.Add("ID", GetType(Integer))
            columnID.AutoIncrement = True
            columnID.AutoIncrementSeed = -1
            columnID.AutoIncrementStep = -1
            columnID.AllowDBNull = False
            columnID.Unique = True
            MyBase.Columns.Add("PovolenkuVydal", GetType(String))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {columnID}
        End Sub

        Public Function FindByID(ByVal ID As Integer) As CiselnikPovolenkuVydalRow
            Return CType(Me.Rows.Find(New Object() {ID}), CiselnikPovolenkuVydalRow)
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CiselnikPovolenkuVydalDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CiselnikPovolenkuVydalRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CiselnikPovolenkuVydalRow)
        End Function
    End Class

    Partial Public Class CiselnikPovolenkuVydalRow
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

Namespace PovolenkuVydalDataSetTableAdapters

    '''<summary>
    '''Reads table CiselnikPovolenkuVydal into PovolenkuVydalDataSet.CiselnikPovolenkuVydal and writes the changes back.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class CiselnikPovolenkuVydalTableAdapter
        Inherits TableAdapterZaklad(Of PovolenkuVydalDataSet.CiselnikPovolenkuVydalDataTable)

        Public Sub New()
            MyBase.New("SELECT ID, PovolenkuVydal FROM CiselnikPovolenkuVydal")
        End Sub
    End Class

    '''<summary>
    '''The adapters of PovolenkuVydalDataSet, as the form designers set them.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class TableAdapterManager
        Inherits TableAdapterManagerZaklad

        Public Property CiselnikPovolenkuVydalTableAdapter() As CiselnikPovolenkuVydalTableAdapter
    End Class

End Namespace
