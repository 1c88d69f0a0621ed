Option Strict Off
Option Explicit On

''' <summary>Typed DataSet of table Uzivatele (users of the program).</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.ComponentModel.ToolboxItem(True)>
Partial Public Class UzivateleDataSet
    Inherits Global.System.Data.DataSet

    Private tableUzivatele As UzivateleDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "UzivateleDataSet"
        Me.tableUzivatele = New UzivateleDataTable()
        MyBase.Tables.Add(Me.tableUzivatele)
    End Sub

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property Uzivatele() As UzivateleDataTable
        Get
            Return Me.tableUzivatele
        End Get
    End Property

    Partial Public Class UzivateleDataTable
        Inherits Global.System.Data.TypedTableBase(Of UzivateleRow)

        Public Sub New()
            Me.TableName = "Uzivatele"
            Dim columnID = MyBase.Columns.Add("ID", GetType(Integer))
            columnID.AutoIncrement = True
            columnID.AutoIncrementSeed = -1
            columnID.AutoIncrementStep = -1
            columnID.AllowDBNull = False
            columnID.Unique = True
            Dim columnUzivatel = MyBase.Columns.Add("Uzivatel", GetType(String))
            MyBase.Columns.Add("PopisUzivatele", GetType(String))
            MyBase.Columns.Add("Heslo", GetType(Integer))
            MyBase.Columns.Add("P1", GetType(Boolean))
            MyBase.Columns.Add("P2", GetType(Boolean))
            MyBase.Columns.Add("P3", GetType(Boolean))
            MyBase.Columns.Add("P4", GetType(Boolean))
            MyBase.Columns.Add("P5", GetType(Boolean))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {columnUzivatel}
        End Sub

        Public Function FindByUzivatel(ByVal Uzivatel As String) As UzivateleRow
            Return CType(Me.Rows.Find(New Object() {Uzivatel}), UzivateleRow)
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New UzivateleDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New UzivateleRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(UzivateleRow)
        End Function
    End Class

    Partial Public Class UzivateleRow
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

Namespace UzivateleDataSetTableAdapters

    '''<summary>
    '''Reads table Uzivatele into UzivateleDataSet.Uzivatele and writes the changes back.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class UzivateleTableAdapter
        Inherits TableAdapterZaklad(Of UzivateleDataSet.UzivateleDataTable)

        Public Sub New()
            MyBase.New("SELECT ID, Uzivatel, PopisUzivatele, Heslo, P1, P2, P3, P4, P5 FROM Uzivatele")
        End Sub
    End Class

    '''<summary>
    '''The adapters of UzivateleDataSet, as the form designers set them.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class TableAdapterManager
        Inherits TableAdapterManagerZaklad

        Public Property UzivateleTableAdapter() As UzivateleTableAdapter
    End Class

End Namespace
