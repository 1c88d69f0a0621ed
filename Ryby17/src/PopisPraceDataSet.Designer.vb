Option Strict Off
Option Explicit On

''' <summary>Typed DataSet of table CiselnikPrace (brigade work descriptions).</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.ComponentModel.ToolboxItem(True)>
Partial Public Class PopisPraceDataSet
    Inherits Global.System.Data.DataSet

    Private tableCiselnikPrace As CiselnikPraceDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "PopisPraceDataSet"
        Me.tableCiselnikPrace = New CiselnikPraceDataTable()
        MyBase.Tables.Add(Me.tableCiselnikPrace)
    End Sub

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property CiselnikPrace() As CiselnikPraceDataTable
        Get
            Return Me.tableCiselnikPrace
        End Get
    End Property

    Partial Public Class CiselnikPraceDataTable
        Inherits Global.System.Data.TypedTableBase(Of CiselnikPraceRow)

        Public Sub New()
            Me.TableName = "CiselnikPrace"
            Dim columnID = MyBase.Columns.Add("ID", GetType(Integer))
            columnID.AutoIncrement = True
            columnID.AutoIncrementSeed = -1
            columnID.AutoIncrementStep = -1
            columnID.AllowDBNull = False
            columnID.Unique = True
            MyBase.Columns.Add("Prace", GetType(String))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {columnID}
        End Sub

        Public Function FindByID(ByVal ID As Integer) As CiselnikPraceRow
            Return CType(Me.Rows.Find(New Object() {ID}), CiselnikPraceRow)
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CiselnikPraceDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CiselnikPraceRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CiselnikPraceRow)
        End Function
    End Class

    Partial Public Class CiselnikPraceRow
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

Namespace PopisPraceDataSetTableAdapters

    '''<summary>
    '''Reads table CiselnikPrace into PopisPraceDataSet.CiselnikPrace and writes the changes back.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class CiselnikPraceTableAdapter
        Inherits TableAdapterZaklad(Of PopisPraceDataSet.CiselnikPraceDataTable)

        Public Sub New()
            MyBase.New("SELECT ID, Prace FROM CiselnikPrace")
        End Sub
    End Class

    '''<summary>
    '''The adapters of PopisPraceDataSet, as the form designers set them.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class TableAdapterManager
        Inherits TableAdapterManagerZaklad

        Public Property CiselnikPraceTableAdapter() As CiselnikPraceTableAdapter
    End Class

End Namespace
