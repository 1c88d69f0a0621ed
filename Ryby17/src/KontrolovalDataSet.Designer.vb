Option Strict Off
Option Explicit On

''' <summary>Typed DataSet of table CiselnikKontroloval (who checks brigades).</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.ComponentModel.ToolboxItem(True)>
Partial Public Class KontrolovalDataSet
    Inherits Global.System.Data.DataSet

    Private tableCiselnikKontroloval As CiselnikKontrolovalDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "KontrolovalDataSet"
        Me.tableCiselnikKontroloval = New CiselnikKontrolovalDataTable()
        MyBase.Tables.Add(Me.tableCiselnikKontroloval)
    End Sub

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property CiselnikKontroloval() As CiselnikKontrolovalDataTable
        Get
            Return Me.tableCiselnikKontroloval
        End Get
    End Property

    Partial Public Class CiselnikKontrolovalDataTable
        Inherits Global.System.Data.TypedTableBase(Of CiselnikKontrolovalRow)

        Public Sub New()
            Me.TableName = "CiselnikKontroloval"
            Dim columnID = MyBase.Columns.Add("ID", GetType(Integer))
            columnID.AutoIncrement = True
            columnID.AutoIncrementSeed = -1
            columnID.AutoIncrementStep = -1
            columnID.AllowDBNull = False
            columnID.Unique = True
            MyBase.Columns.Add("Kontroloval", GetType(String))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {columnID}
        End Sub

        Public Function FindByID(ByVal ID As Integer) As CiselnikKontrolovalRow
            Return CType(Me.Rows.Find(New Object() {ID}), CiselnikKontrolovalRow)
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New CiselnikKontrolovalDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New CiselnikKontrolovalRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(CiselnikKontrolovalRow)
        End Function
    End Class

    Partial Public Class CiselnikKontrolovalRow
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

Namespace KontrolovalDataSetTableAdapters

    '''<summary>
    '''Reads table CiselnikKontroloval into KontrolovalDataSet.CiselnikKontroloval and writes the changes back.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class CiselnikKontrolovalTableAdapter
        Inherits TableAdapterZaklad(Of KontrolovalDataSet.CiselnikKontrolovalDataTable)

        Public Sub New()
            MyBase.New("SELECT ID, Kontroloval FROM CiselnikKontroloval")
        End Sub
    End Class

    '''<summary>
    '''The adapters of KontrolovalDataSet, as the form designers set them.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class TableAdapterManager
        Inherits TableAdapterManagerZaklad

        Public Property CiselnikKontrolovalTableAdapter() As CiselnikKontrolovalTableAdapter
    End Class

End Namespace
