Partial Public Class KartyClenuDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class CleniRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasSkupina2020() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasSkupina2020Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasSkupina2020 v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasSkupina2020Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasVekovaSkupina2019() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasVekovaSkupina2019Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasVekovaSkupina2019 v tabulce Cleni je rovna hodnotě DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasVekovaSkupina2019Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasVekovaSkupina2020() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasVekovaSkupina2020Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasVekovaSkupina2020 v tabulce Cleni je rovna hodnotě DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasVekovaSkupina2020Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasStavClenstvi2019() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasStavClenstvi2019Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasStavClenstvi2019 v tabulce Cleni je rovna hodnotě DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasStavClenstvi2019Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasStavClenstvi2020() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasStavClenstvi2020Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasStavClenstvi2020 v tabulce Cleni je rovna hodnotě DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasStavClenstvi2020Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasClenOdRoku() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasClenOdRokuColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasClenOdRoku v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasClenOdRokuColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasBrigadniVyuziti() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasBrigadniVyuzitiColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasBrigadniVyuziti v tabulce Cleni je rovna hodnotě DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasBrigadniVyuzitiColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasBrigadniOmezeni2019() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasBrigadniOmezeni2019Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasBrigadniOmezeni2019 v tabulce Cleni je rovna hodnotě DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasBrigadniOmezeni2019Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasBrigadniOmezeni2020() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasBrigadniOmezeni2020Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasBrigadniOmezeni2020 v tabulce Cleni je rovna hodnotě DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasBrigadniOmezeni2020Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasEmail() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasEmailColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasEmail v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasEmailColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasTelefon() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasTelefonColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasTelefon v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasTelefonColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasUlice() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasUliceColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasUlice v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasUliceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasCP() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasCPColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasCP v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasCPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasMesto() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasMestoColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasMesto v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasMestoColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasPSC() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasPSCColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasPSC v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasPSCColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasPlatceBrigad() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasPlatceBrigadColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasPlatceBrigad v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasPlatceBrigadColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasZena() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasZenaColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasZena v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasZenaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasZnacka() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasZnackaColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasZnacka v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasZnackaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasListekVydal() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasListekVydalColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasListekVydal v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasListekVydalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasListekCislo() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasListekCisloColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasListekCislo v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasListekCisloColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasListekPlatnost() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasListekPlatnostColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasListekPlatnost v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasListekPlatnostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasZnamka2019() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasZnamka2019Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasZnamka2019 v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasZnamka2019Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasZnamka2020() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasZnamka2020Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasZnamka2020 v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasZnamka2020Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasUpozorneni() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasUpozorneniColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasUpozorneni v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasUpozorneniColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property GDPR() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableCleni.GDPRColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec GDPR v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.GDPRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property GDPRplus() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableCleni.GDPRplusColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec GDPRplus v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.GDPRplusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasGDPR() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasGDPRColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasGDPR v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasGDPRColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasGDPRplus() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasGDPRplusColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasGDPRplus v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasGDPRplusColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Skupina2021() As String
            Get
                Try 
                    Return CType(Me(Me.tableCleni.Skupina2021Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Skupina2021 v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.Skupina2021Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Skupina2022() As String
            Get
                Try 
                    Return CType(Me(Me.tableCleni.Skupina2022Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Skupina2022 v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.Skupina2022Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Skupina2023() As String
            Get
                Try 
                    Return CType(Me(Me.tableCleni.Skupina2023Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Skupina2023 v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.Skupina2023Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Skupina2024() As String
            Get
                Try 
                    Return CType(Me(Me.tableCleni.Skupina2024Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Skupina2024 v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.Skupina2024Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Skupina2025() As String
            Get
                Try 
                    Return CType(Me(Me.tableCleni.Skupina2025Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Skupina2025 v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.Skupina2025Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property VekovaSkupina2021() As String
            Get
                Try 
                    Return CType(Me(Me.tableCleni.VekovaSkupina2021Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec VekovaSkupina2021 v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.VekovaSkupina2021Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property VekovaSkupina2022() As String
            Get
                Try 
                    Return CType(Me(Me.tableCleni.VekovaSkupina2022Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec VekovaSkupina2022 v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.VekovaSkupina2022Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property VekovaSkupina2023() As String
            Get
                Try 
                    Return CType(Me(Me.tableCleni.VekovaSkupina2023Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec VekovaSkupina2023 v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.VekovaSkupina2023Column) = value
            End Set
        End Property
        
    End Class
    
End Class
