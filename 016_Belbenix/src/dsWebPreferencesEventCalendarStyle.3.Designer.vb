Option Strict Off
Option Explicit On

Partial Public Class dsWebPreferencesEventCalendarStyle
    Inherits Global.System.Data.DataSet
    
    Partial Public Class WebPreferencesRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALTitle_BackColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALTitle_BackColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALTitle_BackColor' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALTitle_BackColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALTitle_FontFamily() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALTitle_FontFamilyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALTitle_FontFamily' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALTitle_FontFamilyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALTitle_FontSize() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALTitle_FontSizeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALTitle_FontSize' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALTitle_FontSizeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALTitle_FontStyle() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALTitle_FontStyleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALTitle_FontStyle' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALTitle_FontStyleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALTitle_FontWeight() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALTitle_FontWeightColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALTitle_FontWeight' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALTitle_FontWeightColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALTitle_FontVariant() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALTitle_FontVariantColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALTitle_FontVariant' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALTitle_FontVariantColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALTitle_TextAlign() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALTitle_TextAlignColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALTitle_TextAlign' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALTitle_TextAlignColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALTitle_TextTransformation() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALTitle_TextTransformationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALTitle_TextTransformation' in table 'WebPreferences' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALTitle_TextTransformationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALTitle_TextDecoration() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALTitle_TextDecorationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALTitle_TextDecoration' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALTitle_TextDecorationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALTitle_BorderColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALTitle_BorderColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALTitle_BorderColor' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALTitle_BorderColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALTitle_BorderWidth() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALTitle_BorderWidthColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALTitle_BorderWidth' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALTitle_BorderWidthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALTitle_BorderStyle() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALTitle_BorderStyleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALTitle_BorderStyle' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALTitle_BorderStyleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALDayHeader_ForeColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALDayHeader_ForeColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALDayHeader_ForeColor' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALDayHeader_ForeColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALDayHeader_BackColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALDayHeader_BackColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALDayHeader_BackColor' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALDayHeader_BackColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALDayHeader_FontFamily() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALDayHeader_FontFamilyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALDayHeader_FontFamily' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALDayHeader_FontFamilyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALDayHeader_FontSize() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALDayHeader_FontSizeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALDayHeader_FontSize' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALDayHeader_FontSizeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALDayHeader_FontStyle() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALDayHeader_FontStyleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALDayHeader_FontStyle' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALDayHeader_FontStyleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALDayHeader_FontWeight() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALDayHeader_FontWeightColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALDayHeader_FontWeight' in table 'WebPreferences' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALDayHeader_FontWeightColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALDayHeader_FontVariant() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALDayHeader_FontVariantColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALDayHeader_FontVariant' in table 'WebPreferences' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALDayHeader_FontVariantColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALDayHeader_TextAlign() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALDayHeader_TextAlignColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALDayHeader_TextAlign' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALDayHeader_TextAlignColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALDayHeader_TextTransformation() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALDayHeader_TextTransformationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALDayHeader_TextTransformation' in table 'WebPreferences' is"& _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALDayHeader_TextTransformationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALDayHeader_TextDecoration() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALDayHeader_TextDecorationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALDayHeader_TextDecoration' in table 'WebPreferences' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALDayHeader_TextDecorationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALDayHeader_BorderColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALDayHeader_BorderColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALDayHeader_BorderColor' in table 'WebPreferences' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALDayHeader_BorderColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALDayHeader_BorderWidth() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALDayHeader_BorderWidthColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALDayHeader_BorderWidth' in table 'WebPreferences' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALDayHeader_BorderWidthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALDayHeader_BorderStyle() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALDayHeader_BorderStyleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALDayHeader_BorderStyle' in table 'WebPreferences' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALDayHeader_BorderStyleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALDay_ForeColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALDay_ForeColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALDay_ForeColor' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALDay_ForeColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALDay_BackColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALDay_BackColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALDay_BackColor' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALDay_BackColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALDay_FontFamily() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALDay_FontFamilyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALDay_FontFamily' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALDay_FontFamilyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALDay_FontSize() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALDay_FontSizeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALDay_FontSize' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALDay_FontSizeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALDay_FontStyle() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALDay_FontStyleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALDay_FontStyle' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALDay_FontStyleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALDay_FontWeight() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALDay_FontWeightColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALDay_FontWeight' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALDay_FontWeightColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALDay_FontVariant() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALDay_FontVariantColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALDay_FontVariant' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALDay_FontVariantColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALDay_TextAlign() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALDay_TextAlignColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALDay_TextAlign' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALDay_TextAlignColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALDay_TextTransformation() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALDay_TextTransformationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALDay_TextTransformation' in table 'WebPreferences' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALDay_TextTransformationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALDay_TextDecoration() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALDay_TextDecorationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALDay_TextDecoration' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALDay_TextDecorationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALDay_BorderColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALDay_BorderColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALDay_BorderColor' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALDay_BorderColorColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
