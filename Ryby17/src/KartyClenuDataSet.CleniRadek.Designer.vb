Option Strict Off
Option Explicit On

Partial Public Class KartyClenuDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class CleniRow
        Inherits Global.System.Data.DataRow
        
        Private tableCleni As CleniDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableCleni.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableCleni.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Legitimace() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCleni.LegitimaceColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Legitimace v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.LegitimaceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TitulPred() As String
            Get
                Try 
                    Return CType(Me(Me.tableCleni.TitulPredColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec TitulPred v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.TitulPredColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property TitulZa() As String
            Get
                Try 
                    Return CType(Me(Me.tableCleni.TitulZaColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec TitulZa v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.TitulZaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Jmeno() As String
            Get
                Try 
                    Return CType(Me(Me.tableCleni.JmenoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Jmeno v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.JmenoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Prijmeni() As String
            Get
                Try 
                    Return CType(Me(Me.tableCleni.PrijmeniColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Prijmeni v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.PrijmeniColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property DatumNarozeni() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.DatumNarozeniColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec DatumNarozeni v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.DatumNarozeniColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Skupina2019() As String
            Get
                Try 
                    Return CType(Me(Me.tableCleni.Skupina2019Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Skupina2019 v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.Skupina2019Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Skupina2020() As String
            Get
                Try 
                    Return CType(Me(Me.tableCleni.Skupina2020Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Skupina2020 v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.Skupina2020Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property VekovaSkupina2019() As String
            Get
                Try 
                    Return CType(Me(Me.tableCleni.VekovaSkupina2019Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec VekovaSkupina2019 v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.VekovaSkupina2019Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property VekovaSkupina2020() As String
            Get
                Try 
                    Return CType(Me(Me.tableCleni.VekovaSkupina2020Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec VekovaSkupina2020 v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.VekovaSkupina2020Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property StavClenstvi2019() As String
            Get
                Try 
                    Return CType(Me(Me.tableCleni.StavClenstvi2019Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec StavClenstvi2019 v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.StavClenstvi2019Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property StavClenstvi2020() As String
            Get
                Try 
                    Return CType(Me(Me.tableCleni.StavClenstvi2020Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec StavClenstvi2020 v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.StavClenstvi2020Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property BrigadniVyuziti() As String
            Get
                Try 
                    Return CType(Me(Me.tableCleni.BrigadniVyuzitiColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec BrigadniVyuziti v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.BrigadniVyuzitiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property BrigadniOmezeni2019() As String
            Get
                Try 
                    Return CType(Me(Me.tableCleni.BrigadniOmezeni2019Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec BrigadniOmezeni2019 v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.BrigadniOmezeni2019Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property BrigadniOmezeni2020() As String
            Get
                Try 
                    Return CType(Me(Me.tableCleni.BrigadniOmezeni2020Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec BrigadniOmezeni2020 v tabulce Cleni je rovna hodnotě DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.BrigadniOmezeni2020Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Email() As String
            Get
                Try 
                    Return CType(Me(Me.tableCleni.EmailColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Email v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.EmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Telefon() As String
            Get
                Try 
                    Return CType(Me(Me.tableCleni.TelefonColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Telefon v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.TelefonColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Mesto() As String
            Get
                Try 
                    Return CType(Me(Me.tableCleni.MestoColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Mesto v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.MestoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property PlatceBrigad() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableCleni.PlatceBrigadColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec PlatceBrigad v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.PlatceBrigadColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Zena() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableCleni.ZenaColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Zena v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.ZenaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Znacka() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableCleni.ZnackaColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Znacka v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.ZnackaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property ListekVydal() As String
            Get
                Try 
                    Return CType(Me(Me.tableCleni.ListekVydalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec ListekVydal v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.ListekVydalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property ListekCislo() As String
            Get
                Try 
                    Return CType(Me(Me.tableCleni.ListekCisloColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec ListekCislo v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.ListekCisloColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property ListekPlatnost() As String
            Get
                Try 
                    Return CType(Me(Me.tableCleni.ListekPlatnostColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec ListekPlatnost v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.ListekPlatnostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Znamka2019() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableCleni.Znamka2019Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Znamka2019 v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.Znamka2019Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Znamka2020() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableCleni.Znamka2020Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Znamka2020 v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.Znamka2020Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Ulice() As String
            Get
                Try 
                    Return CType(Me(Me.tableCleni.UliceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Ulice v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.UliceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CP() As String
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CP v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property ClenOdRoku() As Short
            Get
                Try 
                    Return CType(Me(Me.tableCleni.ClenOdRokuColumn),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec ClenOdRoku v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.ClenOdRokuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property PSC() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableCleni.PSCColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec PSC v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.PSCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Upozorneni() As String
            Get
                Try 
                    Return CType(Me(Me.tableCleni.UpozorneniColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Upozorneni v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.UpozorneniColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasTitulPred() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasTitulPredColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasTitulPred v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasTitulPredColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasTitulZa() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasTitulZaColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasTitulZa v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasTitulZaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasJmeno() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasJmenoColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasJmeno v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasJmenoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasPrijmeni() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasPrijmeniColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasPrijmeni v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasPrijmeniColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasDatumNarozeni() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasDatumNarozeniColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasDatumNarozeni v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasDatumNarozeniColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasSkupina2019() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasSkupina2019Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasSkupina2019 v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasSkupina2019Column) = value
            End Set
        End Property
        
    End Class
    
End Class
