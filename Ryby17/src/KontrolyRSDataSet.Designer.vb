Option Strict Off
Option Explicit On

''' <summary>Typed DataSet of table KontrolyRS (the fishery guard's inspections).</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.ComponentModel.ToolboxItem(True)>
Partial Public Class KontrolyRSDataSet
    Inherits Global.System.Data.DataSet

    Private tableKontrolyRS As KontrolyRSDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "KontrolyRSDataSet"
        Me.tableKontrolyRS = New KontrolyRSDataTable()
        MyBase.Tables.Add(Me.tableKontrolyRS)
    End Sub

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property KontrolyRS() As KontrolyRSDataTable
        Get
            Return Me.tableKontrolyRS
        End Get
    End Property

    Partial Public Class KontrolyRSDataTable
        Inherits Global.System.Data.TypedTableBase(Of KontrolyRSRow)

        Public Sub New()
            Me.TableName = "KontrolyRS"
            Dim columnID = MyBase.Columns.Add("ID", GetType(Integer))
            columnID.AutoIncrement = True
            columnID.AutoIncrementSeed = -1
            columnID.AutoIncrementStep = -1
            columnID.AllowDBNull = False
            columnID.Unique = True
            MyBase.Columns.Add("IDClena", GetType(Integer))
            MyBase.Columns.Add("Rok", GetType(Short))
            MyBase.Columns.Add("CisloRS", GetType(Integer))
            MyBase.Columns.Add("Datum", GetType(Date))
            MyBase.Columns.Add("Revir", GetType(Integer))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {columnID}
        End Sub

        Public Function FindByID(ByVal ID As Integer) As KontrolyRSRow
            Return CType(Me.Rows.Find(New Object() {ID}), KontrolyRSRow)
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New KontrolyRSDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New KontrolyRSRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(KontrolyRSRow)
        End Function
    End Class

    Partial Public Class KontrolyRSRow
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

Namespace KontrolyRSDataSetTableAdapters

    '''<summary>
    '''Reads table KontrolyRS into KontrolyRSDataSet.KontrolyRS and writes the changes back.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class KontrolyRSTableAdapter
        Inherits TableAdapterZaklad(Of KontrolyRSDataSet.KontrolyRSDataTable)

        Public Sub New()
            MyBase.New("SELECT ID, IDClena, Rok, CisloRS, Datum, Revir FROM KontrolyRS")
        End Sub
    End Class

    '''<summary>
    '''The adapters of KontrolyRSDataSet, as the form designers set them.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class TableAdapterManager
        Inherits TableAdapterManagerZaklad

        Public Property KontrolyRSTableAdapter() As KontrolyRSTableAdapter
    End Class

End Namespace
