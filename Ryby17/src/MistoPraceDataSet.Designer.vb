Option Strict Off
Option Explicit On

''' <summary>Typed DataSet of table CiselnikMistoPrace (brigade workplaces).</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.ComponentModel.ToolboxItem(True)>
Partial Public Class MistoPraceDataSet
    Inherits Global.System.Data.DataSet

    Private tableCiselnikMistoPrace As CiselnikMistoPraceDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "MistoPraceDataSet"
        Me.tableCiselnikMistoPrace = New CiselnikMistoPraceDataTable()
        MyBase.Tables.Add(Me.tableCiselnikMistoPrace)
    End Sub

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property CiselnikMistoPrace() As CiselnikMistoPraceDataTable
        Get
            Return Me.tableCiselnikMistoPrace
        End Get
    End Property

    Partial Public Class CiselnikMistoPraceDataTable
        Inherits Global.System.Data.TypedTableBase(Of CiselnikMistoPraceRow)

        Public Sub New()
            Me.TableName = "CiselnikMistoPrace"
            Dim columnID = MyBase.Columns.Add("ID", GetType(Integer))
            columnID.AutoIncrement = True
            columnID.AutoIncrementSeed = -1
            columnID.AutoIncrementStep = -1
            columnID.AllowDBNull = False
            columnID.Unique = True
            MyBase.Columns.Add("MistoPrace", GetType(String))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {columnID}
        End Sub

        Public Function FindByID(ByVal ID As Integer) As CiselnikMistoPraceRow
            Return CType(Me.Rows.Find(New Object() {ID}), CiselnikMistoPraceRow)
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CiselnikMistoPraceDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CiselnikMistoPraceRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CiselnikMistoPraceRow)
        End Function
    End Class

    Partial Public Class CiselnikMistoPraceRow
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

Namespace MistoPraceDataSetTableAdapters

    '''<summary>
    '''Reads table CiselnikMistoPrace into MistoPraceDataSet.CiselnikMistoPrace and writes the changes back.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class CiselnikMistoPraceTableAdapter
        Inherits TableAdapterZaklad(Of MistoPraceDataSet.CiselnikMistoPraceDataTable)

        Public Sub New()
            MyBase.New("SELECT ID, MistoPrace FROM CiselnikMistoPrace")
        End Sub
    End Class

    '''<summary>
    '''The adapters of MistoPraceDataSet, as the form designers set them.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class TableAdapterManager
        Inherits TableAdapterManagerZaklad

        Public Property CiselnikMistoPraceTableAdapter() As CiselnikMistoPraceTableAdapter
    End Class

End Namespace
