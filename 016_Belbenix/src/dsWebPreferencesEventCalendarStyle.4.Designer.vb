Option Strict Off
Option Explicit On

Partial Public Class dsWebPreferencesEventCalendarStyle
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class WebPreferencesRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALDay_BorderWidth() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALDay_BorderWidthColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALDay_BorderWidth' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALDay_BorderWidthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALDay_BorderStyle() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALDay_BorderStyleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALDay_BorderStyle' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALDay_BorderStyleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALWeekendDay_ForeColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALWeekendDay_ForeColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALWeekendDay_ForeColor' in table 'WebPreferences' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALWeekendDay_ForeColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALWeekendDay_BackColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALWeekendDay_BackColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALWeekendDay_BackColor' in table 'WebPreferences' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALWeekendDay_BackColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALWeekendDay_FontFamily() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALWeekendDay_FontFamilyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALWeekendDay_FontFamily' in table 'WebPreferences' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALWeekendDay_FontFamilyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALWeekendDay_FontSize() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALWeekendDay_FontSizeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALWeekendDay_FontSize' in table 'WebPreferences' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALWeekendDay_FontSizeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALWeekendDay_FontStyle() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALWeekendDay_FontStyleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALWeekendDay_FontStyle' in table 'WebPreferences' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALWeekendDay_FontStyleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALWeekendDay_FontWeight() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALWeekendDay_FontWeightColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALWeekendDay_FontWeight' in table 'WebPreferences' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALWeekendDay_FontWeightColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALWeekendDay_FontVariant() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALWeekendDay_FontVariantColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALWeekendDay_FontVariant' in table 'WebPreferences' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALWeekendDay_FontVariantColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALWeekendDay_TextAlign() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALWeekendDay_TextAlignColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALWeekendDay_TextAlign' in table 'WebPreferences' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALWeekendDay_TextAlignColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALWeekendDay_TextTransformation() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALWeekendDay_TextTransformationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALWeekendDay_TextTransformation' in table 'WebPreferences' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALWeekendDay_TextTransformationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALWeekendDay_TextDecoration() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALWeekendDay_TextDecorationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALWeekendDay_TextDecoration' in table 'WebPreferences' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALWeekendDay_TextDecorationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALWeekendDay_BorderColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALWeekendDay_BorderColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALWeekendDay_BorderColor' in table 'WebPreferences' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALWeekendDay_BorderColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALWeekendDay_BorderWidth() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALWeekendDay_BorderWidthColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALWeekendDay_BorderWidth' in table 'WebPreferences' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALWeekendDay_BorderWidthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALWeekendDay_BorderStyle() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALWeekendDay_BorderStyleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALWeekendDay_BorderStyle' in table 'WebPreferences' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALWeekendDay_BorderStyleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALOtherMonthDay_ForeColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALOtherMonthDay_ForeColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALOtherMonthDay_ForeColor' in table 'WebPreferences' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALOtherMonthDay_ForeColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALOtherMonthDay_BackColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALOtherMonthDay_BackColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALOtherMonthDay_BackColor' in table 'WebPreferences' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALOtherMonthDay_BackColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALOtherMonthDay_FontFamily() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALOtherMonthDay_FontFamilyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALOtherMonthDay_FontFamily' in table 'WebPreferences' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALOtherMonthDay_FontFamilyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALOtherMonthDay_FontSize() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALOtherMonthDay_FontSizeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALOtherMonthDay_FontSize' in table 'WebPreferences' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALOtherMonthDay_FontSizeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALOtherMonthDay_FontStyle() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALOtherMonthDay_FontStyleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALOtherMonthDay_FontStyle' in table 'WebPreferences' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALOtherMonthDay_FontStyleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALOtherMonthDay_FontWeight() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALOtherMonthDay_FontWeightColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALOtherMonthDay_FontWeight' in table 'WebPreferences' is DBNull.",  _
                            e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALOtherMonthDay_FontWeightColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALOtherMonthDay_FontVariant() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALOtherMonthDay_FontVariantColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALOtherMonthDay_FontVariant' in table 'WebPreferences' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALOtherMonthDay_FontVariantColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALOtherMonthDay_TextAlign() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALOtherMonthDay_TextAlignColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALOtherMonthDay_TextAlign' in table 'WebPreferences' is DBNul"& _ 
                            "l.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALOtherMonthDay_TextAlignColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALOtherMonthDay_TextTransformation() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALOtherMonthDay_TextTransformationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALOtherMonthDay_TextTransformation' in table 'WebPreferences' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALOtherMonthDay_TextTransformationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALOtherMonthDay_TextDecoration() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALOtherMonthDay_TextDecorationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALOtherMonthDay_TextDecoration' in table 'WebPreferences' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALOtherMonthDay_TextDecorationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALOtherMonthDay_BorderColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALOtherMonthDay_BorderColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALOtherMonthDay_BorderColor' in table 'WebPreferences' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALOtherMonthDay_BorderColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALOtherMonthDay_BorderWidth() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALOtherMonthDay_BorderWidthColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALOtherMonthDay_BorderWidth' in table 'WebPreferences' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALOtherMonthDay_BorderWidthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALOtherMonthDay_BorderStyle() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALOtherMonthDay_BorderStyleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALOtherMonthDay_BorderStyle' in table 'WebPreferences' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALOtherMonthDay_BorderStyleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Expr1() As Integer
            Get
                Return CType(Me(Me.tableWebPreferences.Expr1Column),Integer)
            End Get
            Set
                Me(Me.tableWebPreferences.Expr1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALToday_ForeColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALToday_ForeColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALToday_ForeColor' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALToday_ForeColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALToday_BackColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALToday_BackColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALToday_BackColor' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALToday_BackColorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALToday_FontFamily() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALToday_FontFamilyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALToday_FontFamily' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALToday_FontFamilyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALToday_FontSize() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALToday_FontSizeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALToday_FontSize' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALToday_FontSizeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALToday_FontStyle() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALToday_FontStyleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALToday_FontStyle' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALToday_FontStyleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALToday_FontWeight() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALToday_FontWeightColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALToday_FontWeight' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALToday_FontWeightColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
