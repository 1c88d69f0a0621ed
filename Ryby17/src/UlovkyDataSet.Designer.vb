Option Strict Off
Option Explicit On

''' <summary>Typed DataSet of table Ulovky (catch reports).</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code"), Global.System.ComponentModel.ToolboxItem(True)>
Partial Public Class UlovkyDataSet
    Inherits Global.System.Data.DataSet

    Private tableUlovky As UlovkyDataTable

    Public Sub New()
        MyBase.New()
        Me.DataSetName = "UlovkyDataSet"
        Me.tableUlovky = New UlovkyDataTable()
        MyBase.Tables.Add(Me.tableUlovky)
    End Sub

    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property Ulovky() As UlovkyDataTable
        Get
            Return Me.tableUlovky
        End Get
    End Property

    Partial Public Class UlovkyDataTable
        Inherits Global.System.Data.TypedTableBase(Of UlovkyRow)

        Public Sub New()
            Me.TableName = "Ulovky"
            Dim columnID = MyBase.Columns.Add("ID", GetType(Integer))
            columnID.AutoIncrement = True
            columnID.AutoIncrementSeed = -1
            columnID.AutoIncrementStep = -1
            columnID.AllowDBNull = False
            columnID.Unique = True
            MyBase.Columns.Add("Rok", GetType(Short))
            MyBase.Columns.Add("IDClena", GetType(Integer))
            MyBase.Columns.Add("Kupon", GetType(String))
            MyBase.Columns.Add("Revir", GetType(Integer))
            MyBase.Columns.Add("Podrevir", GetType(Short))
            MyBase.Columns.Add("Dochazky", GetType(Short))
            MyBase.Columns.Add("KaprKS", GetType(Integer))
            MyBase.Columns.Add("LinKS", GetType(Integer))
            MyBase.Columns.Add("CejnKS", GetType(Integer))
            MyBase.Columns.Add("TloustKS", GetType(Integer))
            MyBase.Columns.Add("OkounKS", GetType(Integer))
            MyBase.Columns.Add("ParmaKS", GetType(Integer))
            MyBase.Columns.Add("OstroretkaKS", GetType(Integer))
            MyBase.Columns.Add("PodoustevKS", GetType(Integer))
            MyBase.Columns.Add("StikaKS", GetType(Integer))
            MyBase.Columns.Add("CandatKS", GetType(Integer))
            MyBase.Columns.Add("SumecKS", GetType(Integer))
            MyBase.Columns.Add("UhorKS", GetType(Integer))
            MyBase.Columns.Add("PObecnyKS", GetType(Integer))
            MyBase.Columns.Add("PDuhovyKS", GetType(Integer))
            MyBase.Columns.Add("LipanKS", GetType(Integer))
            MyBase.Columns.Add("SivenKS", GetType(Integer))
            MyBase.Columns.Add("BolenKS", GetType(Integer))
            MyBase.Columns.Add("MarenaKS", GetType(Integer))
            MyBase.Columns.Add("HlavatkaKS", GetType(Integer))
            MyBase.Columns.Add("AmurKS", GetType(Integer))
            MyBase.Columns.Add("TolstolobikKS", GetType(Integer))
            MyBase.Columns.Add("KarasKS", GetType(Integer))
            MyBase.Columns.Add("MnikKS", GetType(Integer))
            MyBase.Columns.Add("JesenKS", GetType(Integer))
            MyBase.Columns.Add("OstatniKS", GetType(Integer))
            MyBase.Columns.Add("CelkemKS", GetType(Integer))
            MyBase.Columns.Add("KaprKG", GetType(Single))
            MyBase.Columns.Add("LinKG", GetType(Single))
            MyBase.Columns.Add("CejnKG", GetType(Single))
            MyBase.Columns.Add("TloustKG", GetType(Single))
            MyBase.Columns.Add("OkounKG", GetType(Single))
            MyBase.Columns.Add("ParmaKG", GetType(Single))
            MyBase.Columns.Add("OstroretkaKG", GetType(Single))
            MyBase.Columns.Add("PodoustevKG", GetType(Single))
            MyBase.Columns.Add("StikaKG", GetType(Single))
            MyBase.Columns.Add("CandatKG", GetType(Single))
            MyBase.Columns.Add("SumecKG", GetType(Single))
            MyBase.Columns.Add("UhorKG", GetType(Single))
            MyBase.Columns.Add("PObecnyKG", GetType(Single))
            MyBase.Columns.Add("PDuhovyKG", GetType(Single))
            MyBase.Columns.Add("LipanKG", GetType(Single))
            MyBase.Columns.Add("SivenKG", GetType(Single))
            MyBase.Columns.Add("BolenKG", GetType(Single))
            MyBase.Columns.Add("MarenaKG", GetType(Single))
            MyBase.Columns.Add("HlavatkaKG", GetType(Single))
            MyBase.Columns.Add("AmurKG", GetType(Single))
            MyBase.Columns.Add("TolstolobikKG", GetType(Single))
            MyBase.Columns.Add("KarasKG", GetType(Single))
            MyBase.Columns.Add("MnikKG", GetType(Single))
            MyBase.Columns.Add("JesenKG", GetType(Single))
            MyBase.Columns.Add("OstatniKG", GetType(Single))
            MyBase.Columns.Add("CelkemKG", GetType(Single))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {columnID}
        End Sub

        Public Function FindByID(ByVal ID As Integer) As UlovkyRow
            Return CType(Me.Rows.Find(New Object() {ID}), UlovkyRow)
        End Function

        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New UlovkyDataTable()
        End Function

        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New UlovkyRow(builder)
        End Function

        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(UlovkyRow)
        End Function
    End Class

    Partial Public Class UlovkyRow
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

Namespace UlovkyDataSetTableAdapters

    '''<summary>
    '''Reads table Ulovky into UlovkyDataSet.Ulovky and writes the changes back.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class UlovkyTableAdapter
        Inherits TableAdapterZaklad(Of UlovkyDataSet.UlovkyDataTable)

        Public Sub New()
            MyBase.New("SELECT ID, Rok, IDClena, Kupon, Revir, Podrevir, Dochazky, KaprKS, LinKS, CejnKS, TloustKS, OkounKS, ParmaKS, OstroretkaKS, PodoustevKS, StikaKS, CandatKS, SumecKS, UhorKS, PObecnyKS, PDuhovyKS, LipanKS, SivenKS, BolenKS, MarenaKS, HlavatkaKS, AmurKS, TolstolobikKS, KarasKS, MnikKS, JesenKS, OstatniKS, CelkemKS, KaprKG, LinKG, CejnKG, TloustKG, OkounKG, ParmaKG, OstroretkaKG, PodoustevKG, StikaKG, CandatKG, SumecKG, UhorKG, PObecnyKG, PDuhovyKG, LipanKG, SivenKG, BolenKG, MarenaKG, HlavatkaKG, AmurKG, TolstolobikKG, KarasKG, MnikKG, JesenKG, OstatniKG, CelkemKG FROM Ulovky")
        End Sub
    End Class

    '''<summary>
    '''The adapters of UlovkyDataSet, as the form designers set them.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Partial Public Class TableAdapterManager
        Inherits TableAdapterManagerZaklad

        Public Property UlovkyTableAdapter() As UlovkyTableAdapter
    End Class

End Namespace
