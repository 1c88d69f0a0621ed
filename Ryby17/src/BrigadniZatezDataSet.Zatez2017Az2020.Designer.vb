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
        Public Property Zadne2017() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Zadne2017Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Zadne2017 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Zadne2017Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invalida2017() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Invalida2017Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Invalida2017 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Invalida2017Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property ZTP2017() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.ZTP2017Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec ZTP2017 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.ZTP2017Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Duchodce2017() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Duchodce2017Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Duchodce2017 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Duchodce2017Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Sponzor2017() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Sponzor2017Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Sponzor2017 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Sponzor2017Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Funkcionar2017() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Funkcionar2017Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Funkcionar2017 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Funkcionar2017Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Dite2017() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Dite2017Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Dite2017 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Dite2017Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Zena2017() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Zena2017Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Zena2017 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Zena2017Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Dorost2017() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Dorost2017Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Dorost2017 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Dorost2017Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Osvobozen2017() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Osvobozen2017Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Osvobozen2017 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Osvobozen2017Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Zadne2018() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Zadne2018Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Zadne2018 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Zadne2018Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invalida2018() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Invalida2018Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Invalida2018 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Invalida2018Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property ZTP2018() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.ZTP2018Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec ZTP2018 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.ZTP2018Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Duchodce2018() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Duchodce2018Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Duchodce2018 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Duchodce2018Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Sponzor2018() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Sponzor2018Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Sponzor2018 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Sponzor2018Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Funkcionar2018() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Funkcionar2018Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Funkcionar2018 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Funkcionar2018Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Dite2018() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Dite2018Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Dite2018 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Dite2018Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Zena2018() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Zena2018Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Zena2018 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Zena2018Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Dorost2018() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Dorost2018Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Dorost2018 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Dorost2018Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Osvobozen2018() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Osvobozen2018Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Osvobozen2018 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Osvobozen2018Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Zadne2019() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Zadne2019Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Zadne2019 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Zadne2019Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invalida2019() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Invalida2019Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Invalida2019 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Invalida2019Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property ZTP2019() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.ZTP2019Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec ZTP2019 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.ZTP2019Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Duchodce2019() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Duchodce2019Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Duchodce2019 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Duchodce2019Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Sponzor2019() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Sponzor2019Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Sponzor2019 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Sponzor2019Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Funkcionar2019() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Funkcionar2019Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Funkcionar2019 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Funkcionar2019Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Dite2019() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Dite2019Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Dite2019 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Dite2019Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Zena2019() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Zena2019Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Zena2019 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Zena2019Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Dorost2019() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Dorost2019Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Dorost2019 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Dorost2019Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Osvobozen2019() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Osvobozen2019Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Osvobozen2019 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Osvobozen2019Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Zadne2020() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Zadne2020Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Zadne2020 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Zadne2020Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Invalida2020() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Invalida2020Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Invalida2020 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Invalida2020Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property ZTP2020() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.ZTP2020Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec ZTP2020 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.ZTP2020Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Duchodce2020() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Duchodce2020Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Duchodce2020 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Duchodce2020Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Sponzor2020() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Sponzor2020Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Sponzor2020 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Sponzor2020Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Funkcionar2020() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Funkcionar2020Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Funkcionar2020 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Funkcionar2020Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
        Public Property Dite2020() As Short
            Get
                Try 
                    Return CType(Me(Me.tableNastaveni.Dite2020Column),Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("Hodnota pro sloupec Dite2020 v tabulce Nastaveni je rovna hodnotě DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableNastaveni.Dite2020Column) = value
            End Set
        End Property
        
    End Class
    
End Class
