Option Strict Off
Option Explicit On

''' <summary>Typed DataSet of table MimoradneUlovky (extraordinary catches).</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.ComponentModel.ToolboxItem(True)>
Partial Public Class MimoradneUlovkyDataSet
    Inherits Global.System.Data.DataSet

    Private tableMimoradneUlovky As MimoradneUlovkyDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "MimoradneUlovkyDataSet"
        Me.tableMimoradneUlovky = New MimoradneUlovkyDataTable()
        MyBase.Tables.Add(Me.tableMimoradneUlovky)
    End Sub

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property MimoradneUlovky() As MimoradneUlovkyDataTable
        Get
            Return Me.tableMimoradneUlovky
        End Get
    End Property

    Partial Public Class MimoradneUlovkyDataTable
        Inherits Global.System.Data.TypedTableBase(Of MimoradneUlovkyRow)

        Public Sub New()
            Me.TableName = "MimoradneUlovky"
            Dim columnID = MyBase.Columns.Add("ID", GetType(Integer))
            columnID.AutoIncrement = True
            columnID.AutoIncrementSeed = -1
            columnID.AutoIncrementStep = -1
            columnID.AllowDBNull = False
            columnID.Unique = True
            MyBase.Columns.Add("IDClena", GetType(Integer))
            MyBase.Columns.Add("Ryba", GetType(String))
            MyBase.Columns.Add("Hmotnost", GetType(Single))
            MyBase.Columns.Add("Delka", GetType(Single))
            MyBase.Columns.Add("Lovec", GetType(String))
            MyBase.Columns.Add("Revir", GetType(Integer))
            MyBase.Columns.Add("Datum", GetType(Date))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {columnID}
        End Sub

        Public Function FindByID(ByVal ID As Integer) As MimoradneUlovkyRow
            Return CType(Me.Rows.Find(New Object() {ID}), MimoradneUlovkyRow)
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MimoradneUlovkyDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MimoradneUlovkyRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MimoradneUlovkyRow)
        End Function
    End Class

    Partial Public Class MimoradneUlovkyRow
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

Namespace MimoradneUlovkyDataSetTableAdapters

    '''<summary>
    '''Reads table MimoradneUlovky into MimoradneUlovkyDataSet.MimoradneUlovky and writes the changes back.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class MimoradneUlovkyTableAdapter
        Inherits TableAdapterZaklad(Of MimoradneUlovkyDataSet.MimoradneUlovkyDataTable)

        Public Sub New()
            MyBase.New("SELECT ID, IDClena, Ryba, Hmotnost, Delka, Lovec, Revir, Datum FROM MimoradneUlovky")
        End Sub
    End Class

    '''<summary>
    '''The adapters of MimoradneUlovkyDataSet, as the form designers set them.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class TableAdapterManager
        Inherits TableAdapterManagerZaklad

        Public Property MimoradneUlovkyTableAdapter() As MimoradneUlovkyTableAdapter
    End Class

End Namespace
