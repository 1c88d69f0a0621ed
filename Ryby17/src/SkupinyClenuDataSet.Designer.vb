Option Strict Off
Option Explicit On

''' <summary>Typed DataSet of table CiselnikSkupinyClenu (member groups).</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.ComponentModel.ToolboxItem(True)>
Partial Public Class SkupinyClenuDataSet
    Inherits Global.System.Data.DataSet

    Private tableCiselnikSkupinyClenu As CiselnikSkupinyClenuDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "SkupinyClenuDataSet"
        Me.tableCiselnikSkupinyClenu = New CiselnikSkupinyClenuDataTable()
        MyBase.Tables.Add(Me.tableCiselnikSkupinyClenu)
    End Sub

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property CiselnikSkupinyClenu() As CiselnikSkupinyClenuDataTable
        Get
            Return Me.tableCiselnikSkupinyClenu
        End Get
    End Property

    Partial Public Class CiselnikSkupinyClenuDataTable
        Inherits Global.System.Data.TypedTableBase(Of CiselnikSkupinyClenuRow)

        Public Sub New()
            Me.TableName = "CiselnikSkupinyClenu"
            Dim columnID = MyBase.Columns.Add("ID", GetType(Integer))
            columnID.AutoIncrement = True
            columnID.AutoIncrementSeed = -1
            columnID.AutoIncrementStep = -1
            columnID.AllowDBNull = False
            columnID.Unique = True
            MyBase.Columns.Add("SkupinaClenu", GetType(String))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {columnID}
        End Sub

        Public Function FindByID(ByVal ID As Integer) As CiselnikSkupinyClenuRow
            Return CType(Me.Rows.Find(New Object() {ID}), CiselnikSkupinyClenuRow)
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CiselnikSkupinyClenuDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CiselnikSkupinyClenuRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CiselnikSkupinyClenuRow)
        End Function
    End Class

    Partial Public Class CiselnikSkupinyClenuRow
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

Namespace SkupinyClenuDataSetTableAdapters

    '''<summary>
    '''Reads table CiselnikSkupinyClenu into SkupinyClenuDataSet.CiselnikSkupinyClenu and writes the changes back.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class CiselnikSkupinyClenuTableAdapter
        Inherits TableAdapterZaklad(Of SkupinyClenuDataSet.CiselnikSkupinyClenuDataTable)

        Public Sub New()
            MyBase.New("SELECT ID, SkupinaClenu FROM CiselnikSkupinyClenu")
        End Sub
    End Class

    '''<summary>
    '''The adapters of SkupinyClenuDataSet, as the form designers set them.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class TableAdapterManager
        Inherits TableAdapterManagerZaklad

        Public Property CiselnikSkupinyClenuTableAdapter() As CiselnikSkupinyClenuTableAdapter
    End Class

End Namespace
