Option Strict Off
Option Explicit On

Partial Public Class KartyClenuDataSet
    Inherits Global.System.Data.DataSet
    
    Partial Public Class CleniRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property VekovaSkupina2024() As String
            Get
                Try 
                    Return CType(Me(Me.tableCleni.VekovaSkupina2024Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec VekovaSkupina2024 v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.VekovaSkupina2024Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property VekovaSkupina2025() As String
            Get
                Try 
                    Return CType(Me(Me.tableCleni.VekovaSkupina2025Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec VekovaSkupina2025 v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.VekovaSkupina2025Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property StavClenstvi2021() As String
            Get
                Try 
                    Return CType(Me(Me.tableCleni.StavClenstvi2021Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec StavClenstvi2021 v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.StavClenstvi2021Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property StavClenstvi2022() As String
            Get
                Try 
                    Return CType(Me(Me.tableCleni.StavClenstvi2022Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec StavClenstvi2022 v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.StavClenstvi2022Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property StavClenstvi2023() As String
            Get
                Try 
                    Return CType(Me(Me.tableCleni.StavClenstvi2023Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec StavClenstvi2023 v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.StavClenstvi2023Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property StavClenstvi2024() As String
            Get
                Try 
                    Return CType(Me(Me.tableCleni.StavClenstvi2024Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec StavClenstvi2024 v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.StavClenstvi2024Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property StavClenstvi2025() As String
            Get
                Try 
                    Return CType(Me(Me.tableCleni.StavClenstvi2025Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec StavClenstvi2025 v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.StavClenstvi2025Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property BrigadniOmezeni2021() As String
            Get
                Try 
                    Return CType(Me(Me.tableCleni.BrigadniOmezeni2021Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec BrigadniOmezeni2021 v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.BrigadniOmezeni2021Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property BrigadniOmezeni2022() As String
            Get
                Try 
                    Return CType(Me(Me.tableCleni.BrigadniOmezeni2022Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec BrigadniOmezeni2022 v tabulce Cleni je rovna hodnotě DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.BrigadniOmezeni2022Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property BrigadniOmezeni2023() As String
            Get
                Try 
                    Return CType(Me(Me.tableCleni.BrigadniOmezeni2023Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec BrigadniOmezeni2023 v tabulce Cleni je rovna hodnotě DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.BrigadniOmezeni2023Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property BrigadniOmezeni2024() As String
            Get
                Try 
                    Return CType(Me(Me.tableCleni.BrigadniOmezeni2024Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec BrigadniOmezeni2024 v tabulce Cleni je rovna hodnotě DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.BrigadniOmezeni2024Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property BrigadniOmezeni2025() As String
            Get
                Try 
                    Return CType(Me(Me.tableCleni.BrigadniOmezeni2025Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec BrigadniOmezeni2025 v tabulce Cleni je rovna hodnotě DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.BrigadniOmezeni2025Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Znamka2021() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableCleni.Znamka2021Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Znamka2021 v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.Znamka2021Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Znamka2022() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableCleni.Znamka2022Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Znamka2022 v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.Znamka2022Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Znamka2023() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableCleni.Znamka2023Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Znamka2023 v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.Znamka2023Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Znamka2024() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableCleni.Znamka2024Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Znamka2024 v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.Znamka2024Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Znamka2025() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableCleni.Znamka2025Column),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Znamka2025 v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.Znamka2025Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasSkupina2021() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasSkupina2021Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasSkupina2021 v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasSkupina2021Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasSkupina2022() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasSkupina2022Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasSkupina2022 v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasSkupina2022Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasSkupina2023() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasSkupina2023Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasSkupina2023 v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasSkupina2023Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasSkupina2024() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasSkupina2024Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasSkupina2024 v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasSkupina2024Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasSkupina2025() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasSkupina2025Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasSkupina2025 v tabulce Cleni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasSkupina2025Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasVekovaSkupina2021() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasVekovaSkupina2021Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasVekovaSkupina2021 v tabulce Cleni je rovna hodnotě DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasVekovaSkupina2021Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasVekovaSkupina2022() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasVekovaSkupina2022Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasVekovaSkupina2022 v tabulce Cleni je rovna hodnotě DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasVekovaSkupina2022Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasVekovaSkupina2023() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasVekovaSkupina2023Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasVekovaSkupina2023 v tabulce Cleni je rovna hodnotě DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasVekovaSkupina2023Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasVekovaSkupina2024() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasVekovaSkupina2024Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasVekovaSkupina2024 v tabulce Cleni je rovna hodnotě DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasVekovaSkupina2024Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasVekovaSkupina2025() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasVekovaSkupina2025Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasVekovaSkupina2025 v tabulce Cleni je rovna hodnotě DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasVekovaSkupina2025Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasStavClenstvi2021() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasStavClenstvi2021Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasStavClenstvi2021 v tabulce Cleni je rovna hodnotě DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasStavClenstvi2021Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasStavClenstvi2022() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasStavClenstvi2022Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasStavClenstvi2022 v tabulce Cleni je rovna hodnotě DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasStavClenstvi2022Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasStavClenstvi2023() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasStavClenstvi2023Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasStavClenstvi2023 v tabulce Cleni je rovna hodnotě DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasStavClenstvi2023Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasStavClenstvi2024() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasStavClenstvi2024Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasStavClenstvi2024 v tabulce Cleni je rovna hodnotě DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasStavClenstvi2024Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasStavClenstvi2025() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasStavClenstvi2025Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasStavClenstvi2025 v tabulce Cleni je rovna hodnotě DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasStavClenstvi2025Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasBrigadniOmezeni2021() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasBrigadniOmezeni2021Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasBrigadniOmezeni2021 v tabulce Cleni je rovna hodnotě DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasBrigadniOmezeni2021Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasBrigadniOmezeni2022() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasBrigadniOmezeni2022Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasBrigadniOmezeni2022 v tabulce Cleni je rovna hodnotě DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasBrigadniOmezeni2022Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasBrigadniOmezeni2023() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasBrigadniOmezeni2023Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasBrigadniOmezeni2023 v tabulce Cleni je rovna hodnotě DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasBrigadniOmezeni2023Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property CasBrigadniOmezeni2024() As Date
            Get
                Try 
                    Return CType(Me(Me.tableCleni.CasBrigadniOmezeni2024Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec CasBrigadniOmezeni2024 v tabulce Cleni je rovna hodnotě DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableCleni.CasBrigadniOmezeni2024Column) = value
            End Set
        End Property
        
    End Class
    
End Class
