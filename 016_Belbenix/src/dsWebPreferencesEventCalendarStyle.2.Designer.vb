Partial Public Class dsWebPreferencesEventCalendarStyle
    Inherits Global.System.Data.DataSet
    
    Partial Public Class WebPreferencesDataTable
        Inherits Global.System.Data.TypedTableBase(Of WebPreferencesRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnCALTitle_ForeColor = New Global.System.Data.DataColumn("CALTitle_ForeColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALTitle_ForeColor)
            Me.columnCALTitle_BackColor = New Global.System.Data.DataColumn("CALTitle_BackColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALTitle_BackColor)
            Me.columnCALTitle_FontFamily = New Global.System.Data.DataColumn("CALTitle_FontFamily", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALTitle_FontFamily)
            Me.columnCALTitle_FontSize = New Global.System.Data.DataColumn("CALTitle_FontSize", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALTitle_FontSize)
            Me.columnCALTitle_FontStyle = New Global.System.Data.DataColumn("CALTitle_FontStyle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALTitle_FontStyle)
            Me.columnCALTitle_FontWeight = New Global.System.Data.DataColumn("CALTitle_FontWeight", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALTitle_FontWeight)
            Me.columnCALTitle_FontVariant = New Global.System.Data.DataColumn("CALTitle_FontVariant", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALTitle_FontVariant)
            Me.columnCALTitle_TextAlign = New Global.System.Data.DataColumn("CALTitle_TextAlign", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALTitle_TextAlign)
            Me.columnCALTitle_TextTransformation = New Global.System.Data.DataColumn("CALTitle_TextTransformation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALTitle_TextTransformation)
            Me.columnCALTitle_TextDecoration = New Global.System.Data.DataColumn("CALTitle_TextDecoration", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALTitle_TextDecoration)
            Me.columnCALTitle_BorderColor = New Global.System.Data.DataColumn("CALTitle_BorderColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALTitle_BorderColor)
            Me.columnCALTitle_BorderWidth = New Global.System.Data.DataColumn("CALTitle_BorderWidth", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALTitle_BorderWidth)
            Me.columnCALTitle_BorderStyle = New Global.System.Data.DataColumn("CALTitle_BorderStyle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALTitle_BorderStyle)
            Me.columnCALDayHeader_ForeColor = New Global.System.Data.DataColumn("CALDayHeader_ForeColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALDayHeader_ForeColor)
            Me.columnCALDayHeader_BackColor = New Global.System.Data.DataColumn("CALDayHeader_BackColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALDayHeader_BackColor)
            Me.columnCALDayHeader_FontFamily = New Global.System.Data.DataColumn("CALDayHeader_FontFamily", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALDayHeader_FontFamily)
            Me.columnCALDayHeader_FontSize = New Global.System.Data.DataColumn("CALDayHeader_FontSize", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALDayHeader_FontSize)
            Me.columnCALDayHeader_FontStyle = New Global.System.Data.DataColumn("CALDayHeader_FontStyle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALDayHeader_FontStyle)
            Me.columnCALDayHeader_FontWeight = New Global.System.Data.DataColumn("CALDayHeader_FontWeight", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALDayHeader_FontWeight)
            Me.columnCALDayHeader_FontVariant = New Global.System.Data.DataColumn("CALDayHeader_FontVariant", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALDayHeader_FontVariant)
            Me.columnCALDayHeader_TextAlign = New Global.System.Data.DataColumn("CALDayHeader_TextAlign", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALDayHeader_TextAlign)
            Me.columnCALDayHeader_TextTransformation = New Global.System.Data.DataColumn("CALDayHeader_TextTransformation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALDayHeader_TextTransformation)
            Me.columnCALDayHeader_TextDecoration = New Global.System.Data.DataColumn("CALDayHeader_TextDecoration", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALDayHeader_TextDecoration)
            Me.columnCALDayHeader_BorderColor = New Global.System.Data.DataColumn("CALDayHeader_BorderColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALDayHeader_BorderColor)
            Me.columnCALDayHeader_BorderWidth = New Global.System.Data.DataColumn("CALDayHeader_BorderWidth", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALDayHeader_BorderWidth)
            Me.columnCALDayHeader_BorderStyle = New Global.System.Data.DataColumn("CALDayHeader_BorderStyle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALDayHeader_BorderStyle)
            Me.columnCALDay_ForeColor = New Global.System.Data.DataColumn("CALDay_ForeColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALDay_ForeColor)
            Me.columnCALDay_BackColor = New Global.System.Data.DataColumn("CALDay_BackColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALDay_BackColor)
            Me.columnCALDay_FontFamily = New Global.System.Data.DataColumn("CALDay_FontFamily", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALDay_FontFamily)
            Me.columnCALDay_FontSize = New Global.System.Data.DataColumn("CALDay_FontSize", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALDay_FontSize)
            Me.columnCALDay_FontStyle = New Global.System.Data.DataColumn("CALDay_FontStyle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALDay_FontStyle)
            Me.columnCALDay_FontWeight = New Global.System.Data.DataColumn("CALDay_FontWeight", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALDay_FontWeight)
            Me.columnCALDay_FontVariant = New Global.System.Data.DataColumn("CALDay_FontVariant", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALDay_FontVariant)
            Me.columnCALDay_TextAlign = New Global.System.Data.DataColumn("CALDay_TextAlign", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALDay_TextAlign)
            Me.columnCALDay_TextTransformation = New Global.System.Data.DataColumn("CALDay_TextTransformation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALDay_TextTransformation)
            Me.columnCALDay_TextDecoration = New Global.System.Data.DataColumn("CALDay_TextDecoration", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALDay_TextDecoration)
            Me.columnCALDay_BorderColor = New Global.System.Data.DataColumn("CALDay_BorderColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALDay_BorderColor)
            Me.columnCALDay_BorderWidth = New Global.System.Data.DataColumn("CALDay_BorderWidth", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALDay_BorderWidth)
            Me.columnCALDay_BorderStyle = New Global.System.Data.DataColumn("CALDay_BorderStyle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALDay_BorderStyle)
            Me.columnCALWeekendDay_ForeColor = New Global.System.Data.DataColumn("CALWeekendDay_ForeColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALWeekendDay_ForeColor)
            Me.columnCALWeekendDay_BackColor = New Global.System.Data.DataColumn("CALWeekendDay_BackColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALWeekendDay_BackColor)
            Me.columnCALWeekendDay_FontFamily = New Global.System.Data.DataColumn("CALWeekendDay_FontFamily", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALWeekendDay_FontFamily)
            Me.columnCALWeekendDay_FontSize = New Global.System.Data.DataColumn("CALWeekendDay_FontSize", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALWeekendDay_FontSize)
            Me.columnCALWeekendDay_FontStyle = New Global.System.Data.DataColumn("CALWeekendDay_FontStyle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALWeekendDay_FontStyle)
            Me.columnCALWeekendDay_FontWeight = New Global.System.Data.DataColumn("CALWeekendDay_FontWeight", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALWeekendDay_FontWeight)
            Me.columnCALWeekendDay_FontVariant = New Global.System.Data.DataColumn("CALWeekendDay_FontVariant", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALWeekendDay_FontVariant)
            Me.columnCALWeekendDay_TextAlign = New Global.System.Data.DataColumn("CALWeekendDay_TextAlign", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALWeekendDay_TextAlign)
            Me.columnCALWeekendDay_TextTransformation = New Global.System.Data.DataColumn("CALWeekendDay_TextTransformation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALWeekendDay_TextTransformation)
            Me.columnCALWeekendDay_TextDecoration = New Global.System.Data.DataColumn("CALWeekendDay_TextDecoration", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALWeekendDay_TextDecoration)
            Me.columnCALWeekendDay_BorderColor = New Global.System.Data.DataColumn("CALWeekendDay_BorderColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALWeekendDay_BorderColor)
            Me.columnCALWeekendDay_BorderWidth = New Global.System.Data.DataColumn("CALWeekendDay_BorderWidth", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALWeekendDay_BorderWidth)
            Me.columnCALWeekendDay_BorderStyle = New Global.System.Data.DataColumn("CALWeekendDay_BorderStyle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALWeekendDay_BorderStyle)
            Me.columnCALOtherMonthDay_ForeColor = New Global.System.Data.DataColumn("CALOtherMonthDay_ForeColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALOtherMonthDay_ForeColor)
            Me.columnCALOtherMonthDay_BackColor = New Global.System.Data.DataColumn("CALOtherMonthDay_BackColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALOtherMonthDay_BackColor)
            Me.columnCALOtherMonthDay_FontFamily = New Global.System.Data.DataColumn("CALOtherMonthDay_FontFamily", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALOtherMonthDay_FontFamily)
            Me.columnCALOtherMonthDay_FontSize = New Global.System.Data.DataColumn("CALOtherMonthDay_FontSize", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALOtherMonthDay_FontSize)
            Me.columnCALOtherMonthDay_FontStyle = New Global.System.Data.DataColumn("CALOtherMonthDay_FontStyle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALOtherMonthDay_FontStyle)
            Me.columnCALOtherMonthDay_FontWeight = New Global.System.Data.DataColumn("CALOtherMonthDay_FontWeight", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALOtherMonthDay_FontWeight)
            Me.columnCALOtherMonthDay_FontVariant = New Global.System.Data.DataColumn("CALOtherMonthDay_FontVariant", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALOtherMonthDay_FontVariant)
            Me.columnCALOtherMonthDay_TextAlign = New Global.System.Data.DataColumn("CALOtherMonthDay_TextAlign", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALOtherMonthDay_TextAlign)
            Me.columnCALOtherMonthDay_TextTransformation = New Global.System.Data.DataColumn("CALOtherMonthDay_TextTransformation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALOtherMonthDay_TextTransformation)
            Me.columnCALOtherMonthDay_TextDecoration = New Global.System.Data.DataColumn("CALOtherMonthDay_TextDecoration", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALOtherMonthDay_TextDecoration)
            Me.columnCALOtherMonthDay_BorderColor = New Global.System.Data.DataColumn("CALOtherMonthDay_BorderColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALOtherMonthDay_BorderColor)
            Me.columnCALOtherMonthDay_BorderWidth = New Global.System.Data.DataColumn("CALOtherMonthDay_BorderWidth", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALOtherMonthDay_BorderWidth)
            Me.columnCALOtherMonthDay_BorderStyle = New Global.System.Data.DataColumn("CALOtherMonthDay_BorderStyle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALOtherMonthDay_BorderStyle)
            Me.columnExpr1 = New Global.System.Data.DataColumn("Expr1", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnExpr1)
            Me.columnCALToday_ForeColor = New Global.System.Data.DataColumn("CALToday_ForeColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALToday_ForeColor)
            Me.columnCALToday_BackColor = New Global.System.Data.DataColumn("CALToday_BackColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALToday_BackColor)
            Me.columnCALToday_FontFamily = New Global.System.Data.DataColumn("CALToday_FontFamily", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALToday_FontFamily)
            Me.columnCALToday_FontSize = New Global.System.Data.DataColumn("CALToday_FontSize", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALToday_FontSize)
            Me.columnCALToday_FontStyle = New Global.System.Data.DataColumn("CALToday_FontStyle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALToday_FontStyle)
            Me.columnCALToday_FontWeight = New Global.System.Data.DataColumn("CALToday_FontWeight", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALToday_FontWeight)
            Me.columnCALToday_FontVariant = New Global.System.Data.DataColumn("CALToday_FontVariant", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALToday_FontVariant)
            Me.columnCALToday_TextAlign = New Global.System.Data.DataColumn("CALToday_TextAlign", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALToday_TextAlign)
            Me.columnCALToday_TextTransformation = New Global.System.Data.DataColumn("CALToday_TextTransformation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALToday_TextTransformation)
            Me.columnCALToday_TextDecoration = New Global.System.Data.DataColumn("CALToday_TextDecoration", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALToday_TextDecoration)
            Me.columnCALToday_BorderColor = New Global.System.Data.DataColumn("CALToday_BorderColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALToday_BorderColor)
            Me.columnCALToday_BorderWidth = New Global.System.Data.DataColumn("CALToday_BorderWidth", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALToday_BorderWidth)
            Me.columnCALToday_BorderStyle = New Global.System.Data.DataColumn("CALToday_BorderStyle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALToday_BorderStyle)
            Me.columnCALSelectedDay_ForeColor = New Global.System.Data.DataColumn("CALSelectedDay_ForeColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALSelectedDay_ForeColor)
            Me.columnCALSelectedDay_BackColor = New Global.System.Data.DataColumn("CALSelectedDay_BackColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALSelectedDay_BackColor)
            Me.columnCALSelectedDay_FontFamily = New Global.System.Data.DataColumn("CALSelectedDay_FontFamily", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALSelectedDay_FontFamily)
            Me.columnCALSelectedDay_FontSize = New Global.System.Data.DataColumn("CALSelectedDay_FontSize", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALSelectedDay_FontSize)
            Me.columnCALSelectedDay_FontStyle = New Global.System.Data.DataColumn("CALSelectedDay_FontStyle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALSelectedDay_FontStyle)
            Me.columnCALSelectedDay_FontWeight = New Global.System.Data.DataColumn("CALSelectedDay_FontWeight", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALSelectedDay_FontWeight)
            Me.columnCALSelectedDay_FontVariant = New Global.System.Data.DataColumn("CALSelectedDay_FontVariant", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALSelectedDay_FontVariant)
            Me.columnCALSelectedDay_TextAlign = New Global.System.Data.DataColumn("CALSelectedDay_TextAlign", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALSelectedDay_TextAlign)
            Me.columnCALSelectedDay_TextTransformation = New Global.System.Data.DataColumn("CALSelectedDay_TextTransformation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALSelectedDay_TextTransformation)
            Me.columnCALSelectedDay_TextDecoration = New Global.System.Data.DataColumn("CALSelectedDay_TextDecoration", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALSelectedDay_TextDecoration)
            Me.columnCALSelectedDay_BorderColor = New Global.System.Data.DataColumn("CALSelectedDay_BorderColor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALSelectedDay_BorderColor)
            Me.columnCALSelectedDay_BorderWidth = New Global.System.Data.DataColumn("CALSelectedDay_BorderWidth", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALSelectedDay_BorderWidth)
            Me.columnCALSelectedDay_BorderStyle = New Global.System.Data.DataColumn("CALSelectedDay_BorderStyle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCALSelectedDay_BorderStyle)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AutoIncrement = true
            Me.columnID.AllowDBNull = false
            Me.columnID.ReadOnly = true
            Me.columnID.Unique = true
            Me.columnExpr1.AutoIncrement = true
            Me.columnExpr1.AllowDBNull = false
            Me.columnExpr1.ReadOnly = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewWebPreferencesRow() As WebPreferencesRow
            Return CType(Me.NewRow,WebPreferencesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New WebPreferencesRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(WebPreferencesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent WebPreferencesRowChanged(Me, New WebPreferencesRowChangeEvent(CType(e.Row,WebPreferencesRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent WebPreferencesRowChanging(Me, New WebPreferencesRowChangeEvent(CType(e.Row,WebPreferencesRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent WebPreferencesRowDeleted(Me, New WebPreferencesRowChangeEvent(CType(e.Row,WebPreferencesRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent WebPreferencesRowDeleting(Me, New WebPreferencesRowChangeEvent(CType(e.Row,WebPreferencesRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemoveWebPreferencesRow(ByVal row As WebPreferencesRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsWebPreferencesEventCalendarStyle = New dsWebPreferencesEventCalendarStyle()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "WebPreferencesDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class WebPreferencesRow
        Inherits Global.System.Data.DataRow
        
        Private tableWebPreferences As WebPreferencesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableWebPreferences = CType(Me.Table,WebPreferencesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tableWebPreferences.IDColumn),Integer)
            End Get
            Set
                Me(Me.tableWebPreferences.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CALTitle_ForeColor() As String
            Get
                Try 
                    Return CType(Me(Me.tableWebPreferences.CALTitle_ForeColorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CALTitle_ForeColor' in table 'WebPreferences' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableWebPreferences.CALTitle_ForeColorColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
