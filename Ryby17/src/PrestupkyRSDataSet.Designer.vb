Option Strict Off
Option Explicit On

''' <summary>Typed DataSet of table Prestupky (offences).</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.ComponentModel.ToolboxItem(True)>
Partial Public Class PrestupkyRSDataSet
    Inherits Global.System.Data.DataSet

    Private tablePrestupky As PrestupkyDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "PrestupkyRSDataSet"
        Me.tablePrestupky = New PrestupkyDataTable()
        MyBase.Tables.Add(Me.tablePrestupky)
    End Sub

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property Prestupky() As PrestupkyDataTable
        Get
            Return Me.tablePrestupky
        End Get
    End Property

    Partial Public Class PrestupkyDataTable
        Inherits Global.System.Data.TypedTableBase(Of PrestupkyRow)

        Public Sub New()
            Me.TableName = "Prestupky"
            Dim columnID = MyBase.Columns.Add("ID", GetType(Integer))
            columnID.AutoIncrement = True
            columnID.AutoIncrementSeed = -1
            columnID.AutoIncrementStep = -1
            columnID.AllowDBNull = False
            columnID.Unique = True
            MyBase.Columns.Add("IDClena", GetType(Integer))
            MyBase.Columns.Add("Osoba", GetType(String))
            MyBase.Columns.Add("Datum", GetType(Date))
            MyBase.Columns.Add("Hodina", GetType(String))
            MyBase.Columns.Add("Misto", GetType(String))
            MyBase.Columns.Add("Popis", GetType(String))
            MyBase.Columns.Add("SetreniNaMiste", GetType(String))
            MyBase.Columns.Add("DatumProjednani", GetType(Date))
            MyBase.Columns.Add("ReseniPoProjednani", GetType(String))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {columnID}
        End Sub

        Public Function FindByID(ByVal ID As Integer) As PrestupkyRow
            Return CType(Me.Rows.Find(New Object() {ID}), PrestupkyRow)
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New PrestupkyDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New PrestupkyRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(PrestupkyRow)
        End Function
    End Class

    Partial Public Class PrestupkyRow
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

Namespace PrestupkyRSDataSetTableAdapters

    '''<summary>
    '''Reads table Prestupky into PrestupkyRSDataSet.Prestupky and writes the changes back.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class PrestupkyTableAdapter
        Inherits TableAdapterZaklad(Of PrestupkyRSDataSet.PrestupkyDataTable)

        Public Sub New()
            MyBase.New("SELECT ID, IDClena, Osoba, Datum, Hodina, Misto, Popis, SetreniNaMiste, DatumProjednani, ReseniPoProjednani FROM Prestupky")
        End Sub
    End Class

    '''<summary>
    '''The adapters of PrestupkyRSDataSet, as the form designers set them.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class TableAdapterManager
        Inherits TableAdapterManagerZaklad

        Public Property PrestupkyTableAdapter() As PrestupkyTableAdapter
    End Class

End Namespace
