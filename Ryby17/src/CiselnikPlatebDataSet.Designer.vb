Option Strict Off
Option Explicit On

''' <summary>Typed DataSet of table CiselnikPlatby (the price list of payments).</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.ComponentModel.ToolboxItem(True)>
Partial Public Class CiselnikPlatebDataSet
    Inherits Global.System.Data.DataSet

    Private tableCiselnikPlatby As CiselnikPlatbyDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "CiselnikPlatebDataSet"
        Me.tableCiselnikPlatby = New CiselnikPlatbyDataTable()
        MyBase.Tables.Add(Me.tableCiselnikPlatby)
    End Sub

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property CiselnikPlatby() As CiselnikPlatbyDataTable
        Get
            Return Me.tableCiselnikPlatby
        End Get
    End Property

    Partial Public Class CiselnikPlatbyDataTable
        Inherits Global.System.Data.TypedTableBase(Of CiselnikPlatbyRow)

        Public Sub New()
            Me.TableName = "CiselnikPlatby"
            Dim columnID = MyBase.Columns.Add("ID", GetType(Integer))
            columnID.AutoIncrement = True
            columnID.AutoIncrementSeed = -1
            columnID.AutoIncrementStep = -1
            columnID.AllowDBNull = False
            columnID.Unique = True
            MyBase.Columns.Add("TextPopis", GetType(String))
            MyBase.Columns.Add("Castka", GetType(Single))
            MyBase.Columns.Add("Pohyb", GetType(String))
            MyBase.Columns.Add("PlatnostRok", GetType(Short))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {columnID}
        End Sub

        Public Function FindByID(ByVal ID As Integer) As CiselnikPlatbyRow
            Return CType(Me.Rows.Find(New Object() {ID}), CiselnikPlatbyRow)
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CiselnikPlatbyDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CiselnikPlatbyRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CiselnikPlatbyRow)
        End Function
    End Class

    Partial Public Class CiselnikPlatbyRow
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

Namespace CiselnikPlatebDataSetTableAdapters

    '''<summary>
    '''Reads table CiselnikPlatby into CiselnikPlatebDataSet.CiselnikPlatby and writes the changes back.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class CiselnikPlatbyTableAdapter
        Inherits TableAdapterZaklad(Of CiselnikPlatebDataSet.CiselnikPlatbyDataTable)

        Public Sub New()
            MyBase.New("SELECT ID, TextPopis, Castka, Pohyb, PlatnostRok FROM CiselnikPlatby")
        End Sub
    End Class

    '''<summary>
    '''The adapters of CiselnikPlatebDataSet, as the form designers set them.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class TableAdapterManager
        Inherits TableAdapterManagerZaklad

        Public Property CiselnikPlatbyTableAdapter() As CiselnikPlatbyTableAdapter
    End Class

End Namespace
