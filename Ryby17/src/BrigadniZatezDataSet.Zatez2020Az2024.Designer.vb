Option Strict Off
Option Explicit On

Partial Public Class BrigadniZatezDataSet
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class NastaveniRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Zena2020() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Zena2020Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Zena2020 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Zena2020Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Dorost2020() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Dorost2020Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Dorost2020 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Dorost2020Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Osvobozen2020() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Osvobozen2020Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Osvobozen2020 v tabulce Nastaveni je rovna hodnotě DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Osvobozen2020Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Zadne2021() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Zadne2021Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Zadne2021 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Zadne2021Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invalida2021() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Invalida2021Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Invalida2021 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Invalida2021Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property ZTP2021() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.ZTP2021Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec ZTP2021 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.ZTP2021Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Duchodce2021() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Duchodce2021Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Duchodce2021 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Duchodce2021Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Sponzor2021() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Sponzor2021Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Sponzor2021 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Sponzor2021Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Funkcionar2021() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Funkcionar2021Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Funkcionar2021 v tabulce Nastaveni je rovna hodnotě DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Funkcionar2021Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Dite2021() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Dite2021Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Dite2021 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Dite2021Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Zena2021() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Zena2021Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Zena2021 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Zena2021Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Dorost2021() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Dorost2021Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Dorost2021 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Dorost2021Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Osvobozen2021() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Osvobozen2021Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Osvobozen2021 v tabulce Nastaveni je rovna hodnotě DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Osvobozen2021Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Zadne2022() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Zadne2022Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Zadne2022 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Zadne2022Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invalida2022() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Invalida2022Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Invalida2022 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Invalida2022Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property ZTP2022() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.ZTP2022Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec ZTP2022 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.ZTP2022Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Duchodce2022() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Duchodce2022Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Duchodce2022 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Duchodce2022Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Sponzor2022() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Sponzor2022Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Sponzor2022 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Sponzor2022Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Funkcionar2022() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Funkcionar2022Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Funkcionar2022 v tabulce Nastaveni je rovna hodnotě DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Funkcionar2022Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Dite2022() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Dite2022Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Dite2022 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Dite2022Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Zena2022() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Zena2022Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Zena2022 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Zena2022Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Dorost2022() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Dorost2022Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Dorost2022 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Dorost2022Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Osvobozen2022() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Osvobozen2022Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Osvobozen2022 v tabulce Nastaveni je rovna hodnotě DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Osvobozen2022Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Zadne2023() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Zadne2023Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Zadne2023 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Zadne2023Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invalida2023() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Invalida2023Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Invalida2023 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Invalida2023Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property ZTP2023() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.ZTP2023Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec ZTP2023 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.ZTP2023Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Duchodce2023() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Duchodce2023Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Duchodce2023 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Duchodce2023Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Sponzor2023() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Sponzor2023Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Sponzor2023 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Sponzor2023Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Funkcionar2023() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Funkcionar2023Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Funkcionar2023 v tabulce Nastaveni je rovna hodnotě DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Funkcionar2023Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Dite2023() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Dite2023Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Dite2023 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Dite2023Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Zena2023() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Zena2023Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Zena2023 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Zena2023Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Dorost2023() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Dorost2023Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Dorost2023 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Dorost2023Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Osvobozen2023() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Osvobozen2023Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Osvobozen2023 v tabulce Nastaveni je rovna hodnotě DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Osvobozen2023Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Zadne2024() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Zadne2024Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Zadne2024 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Zadne2024Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invalida2024() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Invalida2024Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Invalida2024 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Invalida2024Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property ZTP2024() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.ZTP2024Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec ZTP2024 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.ZTP2024Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Duchodce2024() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Duchodce2024Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Duchodce2024 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Duchodce2024Column) = value
            End Set
        End Property
        
    End Class
    
End Class
