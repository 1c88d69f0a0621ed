Option Strict Off
Option Explicit On

''' <summary>Typed DataSet of table CiselnikMajetekSkupiny (groups of assets).</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.ComponentModel.ToolboxItem(True)>
Partial Public Class CiselnikMajetekSkupinyDataSet
    Inherits Global.System.Data.DataSet

    Private tableCiselnikMajetekSkupiny As CiselnikMajetekSkupinyDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "CiselnikMajetekSkupinyDataSet"
        Me.tableCiselnikMajetekSkupiny = New CiselnikMajetekSkupinyDataTable()
        MyBase.Tables.Add(Me.tableCiselnikMajetekSkupiny)
    End Sub

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property CiselnikMajetekSkupiny() As CiselnikMajetekSkupinyDataTable
        Get
            Return Me.tableCiselnikMajetekSkupiny
        End Get
    End Property

    Partial Public Class CiselnikMajetekSkupinyDataTable
        Inherits Global.System.Data.TypedTableBase(Of CiselnikMajetekSkupinyRow)

        Public Sub New()
            Me.TableName = "CiselnikMajetekSkupiny"
            Dim columnID = MyBase.Columns.Add("ID", GetType(Integer))
            columnID.AutoIncrement = True
            columnID.AutoIncrementSeed = -1
            columnID.AutoIncrementStep = -1
            columnID.AllowDBNull = False
            columnID.Unique = True
            MyBase.Columns.Add("Skupina", GetType(String))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {columnID}
        End Sub

        Public Function FindByID(ByVal ID As Integer) As CiselnikMajetekSkupinyRow
            Return CType(Me.Rows.Find(New Object() {ID}), CiselnikMajetekSkupinyRow)
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CiselnikMajetekSkupinyDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CiselnikMajetekSkupinyRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CiselnikMajetekSkupinyRow)
        End Function
    End Class

    Partial Public Class CiselnikMajetekSkupinyRow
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

Namespace CiselnikMajetekSkupinyDataSetTableAdapters

    '''<summary>
    '''Reads table CiselnikMajetekSkupiny into CiselnikMajetekSkupinyDataSet.CiselnikMajetekSkupiny and writes the changes back.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class CiselnikMajetekSkupinyTableAdapter
        Inherits TableAdapterZaklad(Of CiselnikMajetekSkupinyDataSet.CiselnikMajetekSkupinyDataTable)

        Public Sub New()
            MyBase.New("SELECT ID, Skupina FROM CiselnikMajetekSkupiny")
        End Sub
    End Class

    '''<summary>
    '''The adapters of CiselnikMajetekSkupinyDataSet, as the form designers set them.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class TableAdapterManager
        Inherits TableAdapterManagerZaklad

        Public Property CiselnikMajetekSkupinyTableAdapter() As CiselnikMajetekSkupinyTableAdapter
    End Class

End Namespace
