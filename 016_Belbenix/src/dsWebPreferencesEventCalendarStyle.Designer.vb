Partial Public Class dsWebPreferencesEventCalendarStyle
    Inherits Global.System.Data.DataSet
    
    Partial Public Class WebPreferencesDataTable
        Inherits Global.System.Data.TypedTableBase(Of WebPreferencesRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnCALTitle_ForeColor As Global.System.Data.DataColumn
        
        Private columnCALTitle_BackColor As Global.System.Data.DataColumn
        
        Private columnCALTitle_FontFamily As Global.System.Data.DataColumn
        
        Private columnCALTitle_FontSize As Global.System.Data.DataColumn
        
        Private columnCALTitle_FontStyle As Global.System.Data.DataColumn
        
        Private columnCALTitle_FontWeight As Global.System.Data.DataColumn
        
        Private columnCALTitle_FontVariant As Global.System.Data.DataColumn
        
        Private columnCALTitle_TextAlign As Global.System.Data.DataColumn
        
        Private columnCALTitle_TextTransformation As Global.System.Data.DataColumn
        
        Private columnCALTitle_TextDecoration As Global.System.Data.DataColumn
        
        Private columnCALTitle_BorderColor As Global.System.Data.DataColumn
        
        Private columnCALTitle_BorderWidth As Global.System.Data.DataColumn
        
        Private columnCALTitle_BorderStyle As Global.System.Data.DataColumn
        
        Private columnCALDayHeader_ForeColor As Global.System.Data.DataColumn
        
        Private columnCALDayHeader_BackColor As Global.System.Data.DataColumn
        
        Private columnCALDayHeader_FontFamily As Global.System.Data.DataColumn
        
        Private columnCALDayHeader_FontSize As Global.System.Data.DataColumn
        
        Private columnCALDayHeader_FontStyle As Global.System.Data.DataColumn
        
        Private columnCALDayHeader_FontWeight As Global.System.Data.DataColumn
        
        Private columnCALDayHeader_FontVariant As Global.System.Data.DataColumn
        
        Private columnCALDayHeader_TextAlign As Global.System.Data.DataColumn
        
        Private columnCALDayHeader_TextTransformation As Global.System.Data.DataColumn
        
        Private columnCALDayHeader_TextDecoration As Global.System.Data.DataColumn
        
        Private columnCALDayHeader_BorderColor As Global.System.Data.DataColumn
        
        Private columnCALDayHeader_BorderWidth As Global.System.Data.DataColumn
        
        Private columnCALDayHeader_BorderStyle As Global.System.Data.DataColumn
        
        Private columnCALDay_ForeColor As Global.System.Data.DataColumn
        
        Private columnCALDay_BackColor As Global.System.Data.DataColumn
        
        Private columnCALDay_FontFamily As Global.System.Data.DataColumn
        
        Private columnCALDay_FontSize As Global.System.Data.DataColumn
        
        Private columnCALDay_FontStyle As Global.System.Data.DataColumn
        
        Private columnCALDay_FontWeight As Global.System.Data.DataColumn
        
        Private columnCALDay_FontVariant As Global.System.Data.DataColumn
        
        Private columnCALDay_TextAlign As Global.System.Data.DataColumn
        
        Private columnCALDay_TextTransformation As Global.System.Data.DataColumn
        
        Private columnCALDay_TextDecoration As Global.System.Data.DataColumn
        
        Private columnCALDay_BorderColor As Global.System.Data.DataColumn
        
        Private columnCALDay_BorderWidth As Global.System.Data.DataColumn
        
        Private columnCALDay_BorderStyle As Global.System.Data.DataColumn
        
        Private columnCALWeekendDay_ForeColor As Global.System.Data.DataColumn
        
        Private columnCALWeekendDay_BackColor As Global.System.Data.DataColumn
        
        Private columnCALWeekendDay_FontFamily As Global.System.Data.DataColumn
        
        Private columnCALWeekendDay_FontSize As Global.System.Data.DataColumn
        
        Private columnCALWeekendDay_FontStyle As Global.System.Data.DataColumn
        
        Private columnCALWeekendDay_FontWeight As Global.System.Data.DataColumn
        
        Private columnCALWeekendDay_FontVariant As Global.System.Data.DataColumn
        
        Private columnCALWeekendDay_TextAlign As Global.System.Data.DataColumn
        
        Private columnCALWeekendDay_TextTransformation As Global.System.Data.DataColumn
        
        Private columnCALWeekendDay_TextDecoration As Global.System.Data.DataColumn
        
        Private columnCALWeekendDay_BorderColor As Global.System.Data.DataColumn
        
        Private columnCALWeekendDay_BorderWidth As Global.System.Data.DataColumn
        
        Private columnCALWeekendDay_BorderStyle As Global.System.Data.DataColumn
        
        Private columnCALOtherMonthDay_ForeColor As Global.System.Data.DataColumn
        
        Private columnCALOtherMonthDay_BackColor As Global.System.Data.DataColumn
        
        Private columnCALOtherMonthDay_FontFamily As Global.System.Data.DataColumn
        
        Private columnCALOtherMonthDay_FontSize As Global.System.Data.DataColumn
        
        Private columnCALOtherMonthDay_FontStyle As Global.System.Data.DataColumn
        
        Private columnCALOtherMonthDay_FontWeight As Global.System.Data.DataColumn
        
        Private columnCALOtherMonthDay_FontVariant As Global.System.Data.DataColumn
        
        Private columnCALOtherMonthDay_TextAlign As Global.System.Data.DataColumn
        
        Private columnCALOtherMonthDay_TextTransformation As Global.System.Data.DataColumn
        
        Private columnCALOtherMonthDay_TextDecoration As Global.System.Data.DataColumn
        
        Private columnCALOtherMonthDay_BorderColor As Global.System.Data.DataColumn
        
        Private columnCALOtherMonthDay_BorderWidth As Global.System.Data.DataColumn
        
        Private columnCALOtherMonthDay_BorderStyle As Global.System.Data.DataColumn
        
        Private columnExpr1 As Global.System.Data.DataColumn
        
        Private columnCALToday_ForeColor As Global.System.Data.DataColumn
        
        Private columnCALToday_BackColor As Global.System.Data.DataColumn
        
        Private columnCALToday_FontFamily As Global.System.Data.DataColumn
        
        Private columnCALToday_FontSize As Global.System.Data.DataColumn
        
        Private columnCALToday_FontStyle As Global.System.Data.DataColumn
        
        Private columnCALToday_FontWeight As Global.System.Data.DataColumn
        
        Private columnCALToday_FontVariant As Global.System.Data.DataColumn
        
        Private columnCALToday_TextAlign As Global.System.Data.DataColumn
        
        Private columnCALToday_TextTransformation As Global.System.Data.DataColumn
        
        Private columnCALToday_TextDecoration As Global.System.Data.DataColumn
        
        Private columnCALToday_BorderColor As Global.System.Data.DataColumn
        
        Private columnCALToday_BorderWidth As Global.System.Data.DataColumn
        
        Private columnCALToday_BorderStyle As Global.System.Data.DataColumn
        
        Private columnCALSelectedDay_ForeColor As Global.System.Data.DataColumn
        
        Private columnCALSelectedDay_BackColor As Global.System.Data.DataColumn
        
        Private columnCALSelectedDay_FontFamily As Global.System.Data.DataColumn
        
        Private columnCALSelectedDay_FontSize As Global.System.Data.DataColumn
        
        Private columnCALSelectedDay_FontStyle As Global.System.Data.DataColumn
        
        Private columnCALSelectedDay_FontWeight As Global.System.Data.DataColumn
        
        Private columnCALSelectedDay_FontVariant As Global.System.Data.DataColumn
        
        Private columnCALSelectedDay_TextAlign As Global.System.Data.DataColumn
        
        Private columnCALSelectedDay_TextTransformation As Global.System.Data.DataColumn
        
        Private columnCALSelectedDay_TextDecoration As Global.System.Data.DataColumn
        
        Private columnCALSelectedDay_BorderColor As Global.System.Data.DataColumn
        
        Private columnCALSelectedDay_BorderWidth As Global.System.Data.DataColumn
        
        Private columnCALSelectedDay_BorderStyle As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddWebPreferencesRow( _
                    ByVal CALTitle_ForeColor As String,  _
                    ByVal CALTitle_BackColor As String,  _
                    ByVal CALTitle_FontFamily As String,  _
                    ByVal CALTitle_FontSize As String,  _
                    ByVal CALTitle_FontStyle As String,  _
                    ByVal CALTitle_FontWeight As String,  _
                    ByVal CALTitle_FontVariant As String,  _
                    ByVal CALTitle_TextAlign As String,  _
                    ByVal CALTitle_TextTransformation As String,  _
                    ByVal CALTitle_TextDecoration As String,  _
                    ByVal CALTitle_BorderColor As String,  _
                    ByVal CALTitle_BorderWidth As String,  _
                    ByVal CALTitle_BorderStyle As String,  _
                    ByVal CALDayHeader_ForeColor As String,  _
                    ByVal CALDayHeader_BackColor As String,  _
                    ByVal CALDayHeader_FontFamily As String,  _
                    ByVal CALDayHeader_FontSize As String,  _
                    ByVal CALDayHeader_FontStyle As String,  _
                    ByVal CALDayHeader_FontWeight As String,  _
                    ByVal CALDayHeader_FontVariant As String,  _
                    ByVal CALDayHeader_TextAlign As String,  _
                    ByVal CALDayHeader_TextTransformation As String,  _
                    ByVal CALDayHeader_TextDecoration As String,  _
                    ByVal CALDayHeader_BorderColor As String,  _
                    ByVal CALDayHeader_BorderWidth As String,  _
                    ByVal CALDayHeader_BorderStyle As String,  _
                    ByVal CALDay_ForeColor As String,  _
                    ByVal CALDay_BackColor As String,  _
                    ByVal CALDay_FontFamily As String,  _
                    ByVal CALDay_FontSize As String,  _
                    ByVal CALDay_FontStyle As String,  _
                    ByVal CALDay_FontWeight As String,  _
                    ByVal CALDay_FontVariant As String,  _
                    ByVal CALDay_TextAlign As String,  _
                    ByVal CALDay_TextTransformation As String,  _
                    ByVal CALDay_TextDecoration As String,  _
                    ByVal CALDay_BorderColor As String,  _
                    ByVal CALDay_BorderWidth As String,  _
                    ByVal CALDay_BorderStyle As String,  _
                    ByVal CALWeekendDay_ForeColor As String,  _
                    ByVal CALWeekendDay_BackColor As String,  _
                    ByVal CALWeekendDay_FontFamily As String,  _
                    ByVal CALWeekendDay_FontSize As String,  _
                    ByVal CALWeekendDay_FontStyle As String,  _
                    ByVal CALWeekendDay_FontWeight As String,  _
                    ByVal CALWeekendDay_FontVariant As String,  _
                    ByVal CALWeekendDay_TextAlign As String,  _
                    ByVal CALWeekendDay_TextTransformation As String,  _
                    ByVal CALWeekendDay_TextDecoration As String,  _
                    ByVal CALWeekendDay_BorderColor As String,  _
                    ByVal CALWeekendDay_BorderWidth As String,  _
                    ByVal CALWeekendDay_BorderStyle As String,  _
                    ByVal CALOtherMonthDay_ForeColor As String,  _
                    ByVal CALOtherMonthDay_BackColor As String,  _
                    ByVal CALOtherMonthDay_FontFamily As String,  _
                    ByVal CALOtherMonthDay_FontSize As String,  _
                    ByVal CALOtherMonthDay_FontStyle As String,  _
                    ByVal CALOtherMonthDay_FontWeight As String,  _
                    ByVal CALOtherMonthDay_FontVariant As String,  _
                    ByVal CALOtherMonthDay_TextAlign As String,  _
                    ByVal CALOtherMonthDay_TextTransformation As String,  _
                    ByVal CALOtherMonthDay_TextDecoration As String,  _
                    ByVal CALOtherMonthDay_BorderColor As String,  _
                    ByVal CALOtherMonthDay_BorderWidth As String,  _
                    ByVal CALOtherMonthDay_BorderStyle As String,  _
                    ByVal CALToday_ForeColor As String,  _
                    ByVal CALToday_BackColor As String,  _
                    ByVal CALToday_FontFamily As String,  _
                    ByVal CALToday_FontSize As String,  _
                    ByVal CALToday_FontStyle As String,  _
                    ByVal CALToday_FontWeight As String,  _
                    ByVal CALToday_FontVariant As String,  _
                    ByVal CALToday_TextAlign As String,  _
                    ByVal CALToday_TextTransformation As String,  _
                    ByVal CALToday_TextDecoration As String,  _
                    ByVal CALToday_BorderColor As String,  _
                    ByVal CALToday_BorderWidth As String,  _
                    ByVal CALToday_BorderStyle As String,  _
                    ByVal CALSelectedDay_ForeColor As String,  _
                    ByVal CALSelectedDay_BackColor As String,  _
                    ByVal CALSelectedDay_FontFamily As String,  _
                    ByVal CALSelectedDay_FontSize As String,  _
                    ByVal CALSelectedDay_FontStyle As String,  _
                    ByVal CALSelectedDay_FontWeight As String,  _
                    ByVal CALSelectedDay_FontVariant As String,  _
                    ByVal CALSelectedDay_TextAlign As String,  _
                    ByVal CALSelectedDay_TextTransformation As String,  _
                    ByVal CALSelectedDay_TextDecoration As String,  _
                    ByVal CALSelectedDay_BorderColor As String,  _
                    ByVal CALSelectedDay_BorderWidth As String,  _
                    ByVal CALSelectedDay_BorderStyle As String) As WebPreferencesRow
            Dim rowWebPreferencesRow As WebPreferencesRow = CType(Me.NewRow,WebPreferencesRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, CALTitle_ForeColor, CALTitle_BackColor, CALTitle_FontFamily, CALTitle_FontSize, CALTitle_FontStyle, CALTitle_FontWeight, CALTitle_FontVariant, CALTitle_TextAlign, CALTitle_TextTransformation, CALTitle_TextDecoration, CALTitle_BorderColor, CALTitle_BorderWidth, CALTitle_BorderStyle, CALDayHeader_ForeColor, CALDayHeader_BackColor, CALDayHeader_FontFamily, CALDayHeader_FontSize, CALDayHeader_FontStyle, CALDayHeader_FontWeight, CALDayHeader_FontVariant, CALDayHeader_TextAlign, CALDayHeader_TextTransformation, CALDayHeader_TextDecoration, CALDayHeader_BorderColor, CALDayHeader_BorderWidth, CALDayHeader_BorderStyle, CALDay_ForeColor, CALDay_BackColor, CALDay_FontFamily, CALDay_FontSize, CALDay_FontStyle, CALDay_FontWeight, CALDay_FontVariant, CALDay_TextAlign, CALDay_TextTransformation, CALDay_TextDecoration, CALDay_BorderColor, CALDay_BorderWidth, CALDay_BorderStyle, CALWeekendDay_ForeColor, CALWeekendDay_BackColor, CALWeekendDay_FontFamily, CALWeekendDay_FontSize, CALWeekendDay_FontStyle, CALWeekendDay_FontWeight, CALWeekendDay_FontVariant, CALWeekendDay_TextAlign, CALWeekendDay_TextTransformation, CALWeekendDay_TextDecoration, CALWeekendDay_BorderColor, CALWeekendDay_BorderWidth, CALWeekendDay_BorderStyle, CALOtherMonthDay_ForeColor, CALOtherMonthDay_BackColor, CALOtherMonthDay_FontFamily, CALOtherMonthDay_FontSize, CALOtherMonthDay_FontStyle, CALOtherMonthDay_FontWeight, CALOtherMonthDay_FontVariant, CALOtherMonthDay_TextAlign, CALOtherMonthDay_TextTransformation, CALOtherMonthDay_TextDecoration, CALOtherMonthDay_BorderColor, CALOtherMonthDay_BorderWidth, CALOtherMonthDay_BorderStyle, Nothing, CALToday_ForeColor, CALToday_BackColor, CALToday_FontFamily, CALToday_FontSize, CALToday_FontStyle, CALToday_FontWeight, CALToday_FontVariant, CALToday_TextAlign, CALToday_TextTransformation, CALToday_TextDecoration, CALToday_BorderColor, CALToday_BorderWidth, CALToday_BorderStyle, CALSelectedDay_ForeColor, CALSelectedDay_BackColor, CALSelectedDay_FontFamily, CALSelectedDay_FontSize, CALSelectedDay_FontStyle, CALSelectedDay_FontWeight, CALSelectedDay_FontVariant, CALSelectedDay_TextAlign, CALSelectedDay_TextTransformation, CALSelectedDay_TextDecoration, CALSelectedDay_BorderColor, CALSelectedDay_BorderWidth, CALSelectedDay_BorderStyle}
            rowWebPreferencesRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowWebPreferencesRow)
            Return rowWebPreferencesRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function FindByID(ByVal ID As Integer) As WebPreferencesRow
            Return CType(Me.Rows.Find(New Object() {ID}),WebPreferencesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As WebPreferencesDataTable = CType(MyBase.Clone,WebPreferencesDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New WebPreferencesDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnCALTitle_ForeColor = MyBase.Columns("CALTitle_ForeColor")
            Me.columnCALTitle_BackColor = MyBase.Columns("CALTitle_BackColor")
            Me.columnCALTitle_FontFamily = MyBase.Columns("CALTitle_FontFamily")
            Me.columnCALTitle_FontSize = MyBase.Columns("CALTitle_FontSize")
            Me.columnCALTitle_FontStyle = MyBase.Columns("CALTitle_FontStyle")
            Me.columnCALTitle_FontWeight = MyBase.Columns("CALTitle_FontWeight")
            Me.columnCALTitle_FontVariant = MyBase.Columns("CALTitle_FontVariant")
            Me.columnCALTitle_TextAlign = MyBase.Columns("CALTitle_TextAlign")
            Me.columnCALTitle_TextTransformation = MyBase.Columns("CALTitle_TextTransformation")
            Me.columnCALTitle_TextDecoration = MyBase.Columns("CALTitle_TextDecoration")
            Me.columnCALTitle_BorderColor = MyBase.Columns("CALTitle_BorderColor")
            Me.columnCALTitle_BorderWidth = MyBase.Columns("CALTitle_BorderWidth")
            Me.columnCALTitle_BorderStyle = MyBase.Columns("CALTitle_BorderStyle")
            Me.columnCALDayHeader_ForeColor = MyBase.Columns("CALDayHeader_ForeColor")
            Me.columnCALDayHeader_BackColor = MyBase.Columns("CALDayHeader_BackColor")
            Me.columnCALDayHeader_FontFamily = MyBase.Columns("CALDayHeader_FontFamily")
            Me.columnCALDayHeader_FontSize = MyBase.Columns("CALDayHeader_FontSize")
            Me.columnCALDayHeader_FontStyle = MyBase.Columns("CALDayHeader_FontStyle")
            Me.columnCALDayHeader_FontWeight = MyBase.Columns("CALDayHeader_FontWeight")
            Me.columnCALDayHeader_FontVariant = MyBase.Columns("CALDayHeader_FontVariant")
            Me.columnCALDayHeader_TextAlign = MyBase.Columns("CALDayHeader_TextAlign")
            Me.columnCALDayHeader_TextTransformation = MyBase.Columns("CALDayHeader_TextTransformation")
            Me.columnCALDayHeader_TextDecoration = MyBase.Columns("CALDayHeader_TextDecoration")
            Me.columnCALDayHeader_BorderColor = MyBase.Columns("CALDayHeader_BorderColor")
            Me.columnCALDayHeader_BorderWidth = MyBase.Columns("CALDayHeader_BorderWidth")
            Me.columnCALDayHeader_BorderStyle = MyBase.Columns("CALDayHeader_BorderStyle")
            Me.columnCALDay_ForeColor = MyBase.Columns("CALDay_ForeColor")
            Me.columnCALDay_BackColor = MyBase.Columns("CALDay_BackColor")
            Me.columnCALDay_FontFamily = MyBase.Columns("CALDay_FontFamily")
            Me.columnCALDay_FontSize = MyBase.Columns("CALDay_FontSize")
            Me.columnCALDay_FontStyle = MyBase.Columns("CALDay_FontStyle")
            Me.columnCALDay_FontWeight = MyBase.Columns("CALDay_FontWeight")
            Me.columnCALDay_FontVariant = MyBase.Columns("CALDay_FontVariant")
            Me.columnCALDay_TextAlign = MyBase.Columns("CALDay_TextAlign")
            Me.columnCALDay_TextTransformation = MyBase.Columns("CALDay_TextTransformation")
            Me.columnCALDay_TextDecoration = MyBase.Columns("CALDay_TextDecoration")
            Me.columnCALDay_BorderColor = MyBase.Columns("CALDay_BorderColor")
            Me.columnCALDay_BorderWidth = MyBase.Columns("CALDay_BorderWidth")
            Me.columnCALDay_BorderStyle = MyBase.Columns("CALDay_BorderStyle")
            Me.columnCALWeekendDay_ForeColor = MyBase.Columns("CALWeekendDay_ForeColor")
            Me.columnCALWeekendDay_BackColor = MyBase.Columns("CALWeekendDay_BackColor")
            Me.columnCALWeekendDay_FontFamily = MyBase.Columns("CALWeekendDay_FontFamily")
            Me.columnCALWeekendDay_FontSize = MyBase.Columns("CALWeekendDay_FontSize")
            Me.columnCALWeekendDay_FontStyle = MyBase.Columns("CALWeekendDay_FontStyle")
            Me.columnCALWeekendDay_FontWeight = MyBase.Columns("CALWeekendDay_FontWeight")
            Me.columnCALWeekendDay_FontVariant = MyBase.Columns("CALWeekendDay_FontVariant")
            Me.columnCALWeekendDay_TextAlign = MyBase.Columns("CALWeekendDay_TextAlign")
            Me.columnCALWeekendDay_TextTransformation = MyBase.Columns("CALWeekendDay_TextTransformation")
            Me.columnCALWeekendDay_TextDecoration = MyBase.Columns("CALWeekendDay_TextDecoration")
            Me.columnCALWeekendDay_BorderColor = MyBase.Columns("CALWeekendDay_BorderColor")
            Me.columnCALWeekendDay_BorderWidth = MyBase.Columns("CALWeekendDay_BorderWidth")
            Me.columnCALWeekendDay_BorderStyle = MyBase.Columns("CALWeekendDay_BorderStyle")
            Me.columnCALOtherMonthDay_ForeColor = MyBase.Columns("CALOtherMonthDay_ForeColor")
            Me.columnCALOtherMonthDay_BackColor = MyBase.Columns("CALOtherMonthDay_BackColor")
            Me.columnCALOtherMonthDay_FontFamily = MyBase.Columns("CALOtherMonthDay_FontFamily")
            Me.columnCALOtherMonthDay_FontSize = MyBase.Columns("CALOtherMonthDay_FontSize")
            Me.columnCALOtherMonthDay_FontStyle = MyBase.Columns("CALOtherMonthDay_FontStyle")
            Me.columnCALOtherMonthDay_FontWeight = MyBase.Columns("CALOtherMonthDay_FontWeight")
            Me.columnCALOtherMonthDay_FontVariant = MyBase.Columns("CALOtherMonthDay_FontVariant")
            Me.columnCALOtherMonthDay_TextAlign = MyBase.Columns("CALOtherMonthDay_TextAlign")
            Me.columnCALOtherMonthDay_TextTransformation = MyBase.Columns("CALOtherMonthDay_TextTransformation")
            Me.columnCALOtherMonthDay_TextDecoration = MyBase.Columns("CALOtherMonthDay_TextDecoration")
            Me.columnCALOtherMonthDay_BorderColor = MyBase.Columns("CALOtherMonthDay_BorderColor")
            Me.columnCALOtherMonthDay_BorderWidth = MyBase.Columns("CALOtherMonthDay_BorderWidth")
            Me.columnCALOtherMonthDay_BorderStyle = MyBase.Columns("CALOtherMonthDay_BorderStyle")
            Me.columnExpr1 = MyBase.Columns("Expr1")
            Me.columnCALToday_ForeColor = MyBase.Columns("CALToday_ForeColor")
            Me.columnCALToday_BackColor = MyBase.Columns("CALToday_BackColor")
            Me.columnCALToday_FontFamily = MyBase.Columns("CALToday_FontFamily")
            Me.columnCALToday_FontSize = MyBase.Columns("CALToday_FontSize")
            Me.columnCALToday_FontStyle = MyBase.Columns("CALToday_FontStyle")
            Me.columnCALToday_FontWeight = MyBase.Columns("CALToday_FontWeight")
            Me.columnCALToday_FontVariant = MyBase.Columns("CALToday_FontVariant")
            Me.columnCALToday_TextAlign = MyBase.Columns("CALToday_TextAlign")
            Me.columnCALToday_TextTransformation = MyBase.Columns("CALToday_TextTransformation")
            Me.columnCALToday_TextDecoration = MyBase.Columns("CALToday_TextDecoration")
            Me.columnCALToday_BorderColor = MyBase.Columns("CALToday_BorderColor")
            Me.columnCALToday_BorderWidth = MyBase.Columns("CALToday_BorderWidth")
            Me.columnCALToday_BorderStyle = MyBase.Columns("CALToday_BorderStyle")
            Me.columnCALSelectedDay_ForeColor = MyBase.Columns("CALSelectedDay_ForeColor")
            Me.columnCALSelectedDay_BackColor = MyBase.Columns("CALSelectedDay_BackColor")
            Me.columnCALSelectedDay_FontFamily = MyBase.Columns("CALSelectedDay_FontFamily")
            Me.columnCALSelectedDay_FontSize = MyBase.Columns("CALSelectedDay_FontSize")
            Me.columnCALSelectedDay_FontStyle = MyBase.Columns("CALSelectedDay_FontStyle")
            Me.columnCALSelectedDay_FontWeight = MyBase.Columns("CALSelectedDay_FontWeight")
            Me.columnCALSelectedDay_FontVariant = MyBase.Columns("CALSelectedDay_FontVariant")
            Me.columnCALSelectedDay_TextAlign = MyBase.Columns("CALSelectedDay_TextAlign")
            Me.columnCALSelectedDay_TextTransformation = MyBase.Columns("CALSelectedDay_TextTransformation")
            Me.columnCALSelectedDay_TextDecoration = MyBase.Columns("CALSelectedDay_TextDecoration")
            Me.columnCALSelectedDay_BorderColor = MyBase.Columns("CALSelectedDay_BorderColor")
            Me.columnCALSelectedDay_BorderWidth = MyBase.Columns("CALSelectedDay_BorderWidth")
            Me.columnCALSelectedDay_BorderStyle = MyBase.Columns("CALSelectedDay_BorderStyle")
        End Sub
        
    End Class
    
End Class
