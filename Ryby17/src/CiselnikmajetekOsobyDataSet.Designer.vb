Option Strict Off
Option Explicit On

''' <summary>Typed DataSet of table CiselnikMajetekOsoby (persons responsible for assets).</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.ComponentModel.ToolboxItem(True)>
Partial Public Class CiselnikmajetekOsobyDataSet
    Inherits Global.System.Data.DataSet

    Private tableCiselnikMajetekOsoby As CiselnikMajetekOsobyDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "CiselnikmajetekOsobyDataSet"
        Me.tableCiselnikMajetekOsoby = New CiselnikMajetekOsobyDataTable()
        MyBase.Tables.Add(Me.tableCiselnikMajetekOsoby)
    End Sub

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property CiselnikMajetekOsoby() As CiselnikMajetekOsobyDataTable
        Get
            Return Me.tableCiselnikMajetekOsoby
        End Get
    End Property

    Partial Public Class CiselnikMajetekOsobyDataTable
        Inherits Global.System.Data.TypedTableBase(Of CiselnikMajetekOsobyRow)

        Public Sub New()
            Me.TableName = "CiselnikMajetekOsoby"
            Dim columnID = MyBase.Columns.Add("ID", GetType(Integer))
            columnID.AutoIncrement = True
            columnID.AutoIncrementSeed = -1
            columnID.AutoIncrementStep = -1
            columnID.AllowDBNull = False
            columnID.Unique = True
            MyBase.Columns.Add("Osoba", GetType(String))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {columnID}
        End Sub

        Public Function FindByID(ByVal ID As Integer) As CiselnikMajetekOsobyRow
            Return CType(Me.Rows.Find(New Object() {ID}), CiselnikMajetekOsobyRow)
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CiselnikMajetekOsobyDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CiselnikMajetekOsobyRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CiselnikMajetekOsobyRow)
        End Function
    End Class

    Partial Public Class CiselnikMajetekOsobyRow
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

Namespace CiselnikmajetekOsobyDataSetTableAdapters

    '''<summary>
    '''Reads table CiselnikMajetekOsoby into CiselnikmajetekOsobyDataSet.CiselnikMajetekOsoby and writes the changes back.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class CiselnikMajetekOsobyTableAdapter
        Inherits TableAdapterZaklad(Of CiselnikmajetekOsobyDataSet.CiselnikMajetekOsobyDataTable)

        Public Sub New()
            MyBase.New("SELECT ID, Osoba FROM CiselnikMajetekOsoby")
        End Sub
    End Class

    '''<summary>
    '''The adapters of CiselnikmajetekOsobyDataSet, as the form designers set them.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class TableAdapterManager
        Inherits TableAdapterManagerZaklad

        Public Property CiselnikMajetekOsobyTableAdapter() As CiselnikMajetekOsobyTableAdapter
    End Class

End Namespace
