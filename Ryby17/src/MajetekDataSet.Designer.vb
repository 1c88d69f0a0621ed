Option Strict Off
Option Explicit On

''' <summary>Typed DataSet of table Majetek (assets).</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.ComponentModel.ToolboxItem(True)>
Partial Public Class MajetekDataSet
    Inherits Global.System.Data.DataSet

    Private tableMajetek As MajetekDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "MajetekDataSet"
        Me.tableMajetek = New MajetekDataTable()
        MyBase.Tables.Add(Me.tableMajetek)
    End Sub

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property Majetek() As MajetekDataTable
        Get
            Return Me.tableMajetek
        End Get
    End Property

    Partial Public Class MajetekDataTable
        Inherits Global.System.Data.TypedTableBase(Of MajetekRow)

        Public Sub New()
            Me.TableName = "Majetek"
            Dim columnID = MyBase.Columns.Add("ID", GetType(Integer))
            columnID.AutoIncrement = True
            columnID.AutoIncrementSeed = -1
            columnID.AutoIncrementStep = -1
            columnID.AllowDBNull = False
            columnID.Unique = True
            MyBase.Columns.Add("Nazev", GetType(String))
            MyBase.Columns.Add("InventarniCislo", GetType(String))
            MyBase.Columns.Add("Skupina", GetType(String))
            MyBase.Columns.Add("DatumPorizeni", GetType(Date))
            MyBase.Columns.Add("Kusu", GetType(Single))
            MyBase.Columns.Add("MernaJednotka", GetType(String))
            MyBase.Columns.Add("CenaZaJednotku", GetType(Single))
            MyBase.Columns.Add("Misto", GetType(String))
            MyBase.Columns.Add("Osoba", GetType(String))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {columnID}
        End Sub

        Public Function FindByID(ByVal ID As Integer) As MajetekRow
            Return CType(Me.Rows.Find(New Object() {ID}), MajetekRow)
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New MajetekDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New MajetekRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(MajetekRow)
        End Function
    End Class

    Partial Public Class MajetekRow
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

Namespace MajetekDataSetTableAdapters

    '''<summary>
    '''Reads table Majetek into MajetekDataSet.Majetek and writes the changes back.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class MajetekTableAdapter
        Inherits TableAdapterZaklad(Of MajetekDataSet.MajetekDataTable)

        Public Sub New()
            MyBase.New("SELECT ID, Nazev, InventarniCislo, Skupina, DatumPorizeni, Kusu, MernaJednotka, CenaZaJednotku, Misto, Osoba FROM Majetek")
        End Sub
    End Class

    '''<summary>
    '''The adapters of MajetekDataSet, as the form designers set them.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class TableAdapterManager
        Inherits TableAdapterManagerZaklad

        Public Property MajetekTableAdapter() As MajetekTableAdapter
    End Class

End Namespace
