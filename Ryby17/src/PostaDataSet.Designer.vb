Option Strict Off
Option Explicit On

''' <summary>Typed DataSet of table Posta (the post book).</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.ComponentModel.ToolboxItem(True)>
Partial Public Class PostaDataSet
    Inherits Global.System.Data.DataSet

    Private tablePosta As PostaDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "PostaDataSet"
        Me.tablePosta = New PostaDataTable()
        MyBase.Tables.Add(Me.tablePosta)
    End Sub

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property Posta() As PostaDataTable
        Get
            Return Me.tablePosta
        End Get
    End Property

    Partial Public Class PostaDataTable
        Inherits Global.System.Data.TypedTableBase(Of PostaRow)

        Public Sub New()
            Me.TableName = "Posta"
            Dim columnID = MyBase.Columns.Add("ID", GetType(Integer))
            columnID.AutoIncrement = True
            columnID.AutoIncrementSeed = -1
            columnID.AutoIncrementStep = -1
            columnID.AllowDBNull = False
            columnID.Unique = True
            MyBase.Columns.Add("CJNase", GetType(String))
            MyBase.Columns.Add("CJVase", GetType(String))
            MyBase.Columns.Add("Adresa1", GetType(String))
            MyBase.Columns.Add("Adresa2", GetType(String))
            MyBase.Columns.Add("Adresa3", GetType(String))
            MyBase.Columns.Add("Adresa4", GetType(String))
            MyBase.Columns.Add("PSC", GetType(String))
            MyBase.Columns.Add("Osoba", GetType(String))
            MyBase.Columns.Add("Obsah", GetType(String))
            MyBase.Columns.Add("Predano", GetType(String))
            MyBase.Columns.Add("TerminVyrizeni", GetType(Date))
            MyBase.Columns.Add("ArchivCislo", GetType(String))
            MyBase.Columns.Add("RokSkartace", GetType(Short))
            MyBase.Columns.Add("Dorucena", GetType(Boolean))
            MyBase.Columns.Add("Odeslana", GetType(Boolean))
            MyBase.Columns.Add("ZpusobDoruceni", GetType(String))
            MyBase.Columns.Add("Doruceno", GetType(Date))
            MyBase.Columns.Add("Vyrizeno", GetType(Boolean))
            MyBase.Columns.Add("Postovne", GetType(Single))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {columnID}
        End Sub

        Public Function FindByID(ByVal ID As Integer) As PostaRow
            Return CType(Me.Rows.Find(New Object() {ID}), PostaRow)
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New PostaDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New PostaRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(PostaRow)
        End Function
    End Class

    Partial Public Class PostaRow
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

Namespace PostaDataSetTableAdapters

    '''<summary>
    '''Reads table Posta into PostaDataSet.Posta and writes the changes back.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class PostaTableAdapter
        Inherits TableAdapterZaklad(Of PostaDataSet.PostaDataTable)

        Public Sub New()
            MyBase.New("SELECT ID, CJNase, CJVase, Adresa1, Adresa2, Adresa3, Adresa4, PSC, Osoba, Obsah, Predano, TerminVyrizeni, ArchivCislo, RokSkartace, Dorucena, Odeslana, ZpusobDoruceni, Doruceno, Vyrizeno, Postovne FROM Posta")
        End Sub
    End Class

    '''<summary>
    '''The adapters of PostaDataSet, as the form designers set them.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class TableAdapterManager
        Inherits TableAdapterManagerZaklad

        Public Property PostaTableAdapter() As PostaTableAdapter
    End Class

End Namespace
