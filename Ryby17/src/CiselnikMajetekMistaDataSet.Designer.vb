Option Strict Off
Option Explicit On

''' <summary>Typed DataSet of table CiselnikMajetekMista (places where assets are kept).</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.ComponentModel.ToolboxItem(True)>
Partial Public Class CiselnikMajetekMistaDataSet
    Inherits Global.System.Data.DataSet

    Private tableCiselnikMajetekMista As CiselnikMajetekMistaDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "CiselnikMajetekMistaDataSet"
        Me.tableCiselnikMajetekMista = New CiselnikMajetekMistaDataTable()
        MyBase.Tables.Add(Me.tableCiselnikMajetekMista)
    End Sub

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property CiselnikMajetekMista() As CiselnikMajetekMistaDataTable
        Get
            Return Me.tableCiselnikMajetekMista
        End Get
    End Property

    Partial Public Class CiselnikMajetekMistaDataTable
        Inherits Global.System.Data.TypedTableBase(Of CiselnikMajetekMistaRow)

        Public Sub New()
            Me.TableName = "CiselnikMajetekMista"
            Dim columnID = MyBase.Columns.Add("ID", GetType(Integer))
            columnID.AutoIncrement = True
            columnID.AutoIncrementSeed = -1
            columnID.AutoIncrementStep = -1
            columnID.AllowDBNull = False
            columnID.Unique = True
            MyBase.Columns.Add("Misto", GetType(String))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {columnID}
        End Sub

        Public Function FindByID(ByVal ID As Integer) As CiselnikMajetekMistaRow
            Return CType(Me.Rows.Find(New Object() {ID}), CiselnikMajetekMistaRow)
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CiselnikMajetekMistaDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CiselnikMajetekMistaRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CiselnikMajetekMistaRow)
        End Function
    End Class

    Partial Public Class CiselnikMajetekMistaRow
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

Namespace CiselnikMajetekMistaDataSetTableAdapters

    '''<summary>
    '''Reads table CiselnikMajetekMista into CiselnikMajetekMistaDataSet.CiselnikMajetekMista and writes the changes back.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class CiselnikMajetekMistaTableAdapter
        Inherits TableAdapterZaklad(Of CiselnikMajetekMistaDataSet.CiselnikMajetekMistaDataTable)

        Public Sub New()
            MyBase.New("SELECT ID, Misto FROM CiselnikMajetekMista")
        End Sub
    End Class

    '''<summary>
    '''The adapters of CiselnikMajetekMistaDataSet, as the form designers set them.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class TableAdapterManager
        Inherits TableAdapterManagerZaklad

        Public Property CiselnikMajetekMistaTableAdapter() As CiselnikMajetekMistaTableAdapter
    End Class

End Namespace
