' Completes the typed DataSet dsWebPreferencesEventCalendarStyle where no piece holds it: the DataSet's constructor, tables and InitVars,
' the tables' column fields, XColumn properties, row events and plumbing, the rows' constructors and typed
' properties, and the row-event delegates and argument classes. The columns are those that the pieces name.
Partial Public Class dsWebPreferencesEventCalendarStyle

    ''' <summary>
    ''' Typed handle on the WebPreferences table. InitClass fills it on construction and InitVars
    ''' re-reads it from Tables after cloning, so both depend on the same table name.
    ''' </summary>
    Private tableWebPreferences As WebPreferencesDataTable

    ''' <summary>
    ''' BeginInit and EndInit bracket InitClass, so the set is marked as initialising while its
    ''' name, namespace and table are set up, and the pending work completes at EndInit.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    Private Sub InitClass()
        ' DataSetName and Namespace name the root element and its namespace when the set is read
        ' or written as XML.
        Me.DataSetName = "dsWebPreferencesEventCalendarStyle"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsWebPreferencesEventCalendarStyle.xsd"
        ' With EnforceConstraints True, any unique or foreign-key constraint on the table is
        ' checked as soon as a row changes. A violation throws ConstraintException instead of
        ' waiting.
        Me.EnforceConstraints = True
        ' The table is built by its constructor before it is added, so the field and
        ' Tables("WebPreferences") are the same object.
        Me.tableWebPreferences = New WebPreferencesDataTable()
        MyBase.Tables.Add(Me.tableWebPreferences)
    End Sub

    ''' <summary>
    ''' Hidden from property grids, while the designer serializes the table's contents instead of
    ''' the reference.
    ''' </summary>
    <Global.System.ComponentModel.Browsable(False), Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>
    Public ReadOnly Property WebPreferences() As WebPreferencesDataTable
        Get
            Return Me.tableWebPreferences
        End Get
    End Property

    ''' <summary>
    ''' MyBase.Clone creates the copy's tables itself. InitVars then points the clone's field at the
    ''' table the clone holds, not at the original's table.
    ''' </summary>
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsWebPreferencesEventCalendarStyle = CType(MyBase.Clone, dsWebPreferencesEventCalendarStyle)
        cln.InitVars()
        Return cln
    End Function

    Friend Sub InitVars()
        Me.tableWebPreferences = CType(MyBase.Tables("WebPreferences"), WebPreferencesDataTable)
        ' When the clone has no table of that name, the cast yields Nothing and the table-level
        ' InitVars is skipped instead of failing. WebPreferences then returns Nothing.
        If (Not (Me.tableWebPreferences) Is Nothing) Then
            Me.tableWebPreferences.InitVars()
        End If
    End Sub

    Partial Public Class WebPreferencesDataTable

        ''' <summary>
        ''' TableName is set after the parameterless base constructor. It must match the name
        ''' InitVars looks up, or a cloned set loses its typed table.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            Me.TableName = "WebPreferences"
            ' Column setup runs between BeginInit and EndInit, so the table finishes initialising
            ' as one step once its columns are in place.
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        ''' <summary>
        ''' Returns the cached column object rather than looking it up by name. The row helpers
        ''' index with it, and a row indexed with a column of another table throws
        ''' ArgumentException, so the field must be the column actually held in Columns.
        ''' </summary>
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property

        ''' <summary>
        ''' Start of the CALTitle_ group. Every prefix here (CALTitle_, CALDayHeader_, CALDay_,
        ''' CALWeekendDay_, CALOtherMonthDay_, CALToday_, CALSelectedDay_) has the same thirteen
        ''' suffixes in the same order: ForeColor, BackColor, FontFamily, FontSize, FontStyle,
        ''' FontWeight, FontVariant, TextAlign, TextTransformation, TextDecoration, BorderColor,
        ''' BorderWidth and BorderStyle. Seven groups of thirteen give 91 style accessors, plus ID
        ''' and Expr1 for 93 in all.
        ''' </summary>
        Public ReadOnly Property CALTitle_ForeColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALTitle_ForeColor
            End Get
        End Property

        Public ReadOnly Property CALTitle_BackColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALTitle_BackColor
            End Get
        End Property

        Public ReadOnly Property CALTitle_FontFamilyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALTitle_FontFamily
            End Get
        End Property

        ''' <summary>
        ''' The five font suffixes, FontFamily through FontVariant, sit in the middle of every
        ''' group. The first two suffixes are the colours and the last three are the border
        ''' settings.
        ''' </summary>
        Public ReadOnly Property CALTitle_FontSizeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALTitle_FontSize
            End Get
        End Property

        Public ReadOnly Property CALTitle_FontStyleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALTitle_FontStyle
            End Get
        End Property

        Public ReadOnly Property CALTitle_FontWeightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALTitle_FontWeight
            End Get
        End Property

        Public ReadOnly Property CALTitle_FontVariantColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALTitle_FontVariant
            End Get
        End Property

        Public ReadOnly Property CALTitle_TextAlignColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALTitle_TextAlign
            End Get
        End Property

        Public ReadOnly Property CALTitle_TextTransformationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALTitle_TextTransformation
            End Get
        End Property

        Public ReadOnly Property CALTitle_TextDecorationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALTitle_TextDecoration
            End Get
        End Property

        ''' <summary>
        ''' Like every accessor here, it is ReadOnly: the property cannot be pointed at another
        ''' column. The DataColumn it returns can still be changed, for example its AllowDBNull or
        ''' DefaultValue.
        ''' </summary>
        Public ReadOnly Property CALTitle_BorderColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALTitle_BorderColor
            End Get
        End Property

        Public ReadOnly Property CALTitle_BorderWidthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALTitle_BorderWidth
            End Get
        End Property

        Public ReadOnly Property CALTitle_BorderStyleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALTitle_BorderStyle
            End Get
        End Property

        ''' <summary>
        ''' CALDayHeader_ group, with the suffixes in the CALTitle_ order. An accessor whose field
        ''' was never assigned returns Nothing, and a row indexed with Nothing throws
        ''' ArgumentNullException instead of reading some other column.
        ''' </summary>
        Public ReadOnly Property CALDayHeader_ForeColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALDayHeader_ForeColor
            End Get
        End Property

        Public ReadOnly Property CALDayHeader_BackColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALDayHeader_BackColor
            End Get
        End Property

        Public ReadOnly Property CALDayHeader_FontFamilyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALDayHeader_FontFamily
            End Get
        End Property

        Public ReadOnly Property CALDayHeader_FontSizeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALDayHeader_FontSize
            End Get
        End Property

        Public ReadOnly Property CALDayHeader_FontStyleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALDayHeader_FontStyle
            End Get
        End Property

        Public ReadOnly Property CALDayHeader_FontWeightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALDayHeader_FontWeight
            End Get
        End Property

        Public ReadOnly Property CALDayHeader_FontVariantColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALDayHeader_FontVariant
            End Get
        End Property

        Public ReadOnly Property CALDayHeader_TextAlignColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALDayHeader_TextAlign
            End Get
        End Property

        Public ReadOnly Property CALDayHeader_TextTransformationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALDayHeader_TextTransformation
            End Get
        End Property

        Public ReadOnly Property CALDayHeader_TextDecorationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALDayHeader_TextDecoration
            End Get
        End Property

        Public ReadOnly Property CALDayHeader_BorderColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALDayHeader_BorderColor
            End Get
        End Property

        Public ReadOnly Property CALDayHeader_BorderWidthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALDayHeader_BorderWidth
            End Get
        End Property

        Public ReadOnly Property CALDayHeader_BorderStyleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALDayHeader_BorderStyle
            End Get
        End Property

        ''' <summary>
        ''' CALDay_ group. The IsCALDay_*Null and SetCALDay_*Null row helpers index with these
        ''' objects, so whatever column an accessor returns is the one those helpers test and clear.
        ''' </summary>
        Public ReadOnly Property CALDay_ForeColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALDay_ForeColor
            End Get
        End Property

        Public ReadOnly Property CALDay_BackColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALDay_BackColor
            End Get
        End Property

        Public ReadOnly Property CALDay_FontFamilyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALDay_FontFamily
            End Get
        End Property

        Public ReadOnly Property CALDay_FontSizeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALDay_FontSize
            End Get
        End Property

        Public ReadOnly Property CALDay_FontStyleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALDay_FontStyle
            End Get
        End Property

        Public ReadOnly Property CALDay_FontWeightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALDay_FontWeight
            End Get
        End Property

        Public ReadOnly Property CALDay_FontVariantColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALDay_FontVariant
            End Get
        End Property

        Public ReadOnly Property CALDay_TextAlignColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALDay_TextAlign
            End Get
        End Property

        Public ReadOnly Property CALDay_TextTransformationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALDay_TextTransformation
            End Get
        End Property

        Public ReadOnly Property CALDay_TextDecorationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALDay_TextDecoration
            End Get
        End Property

        Public ReadOnly Property CALDay_BorderColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALDay_BorderColor
            End Get
        End Property

        Public ReadOnly Property CALDay_BorderWidthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALDay_BorderWidth
            End Get
        End Property

        Public ReadOnly Property CALDay_BorderStyleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALDay_BorderStyle
            End Get
        End Property

        ''' <summary>
        ''' CALWeekendDay_ group, thirteen suffixes as above. Each accessor returns its own field,
        ''' so a new column needs its own field, accessor and row null helpers to fit the pattern.
        ''' </summary>
        Public ReadOnly Property CALWeekendDay_ForeColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALWeekendDay_ForeColor
            End Get
        End Property

        Public ReadOnly Property CALWeekendDay_BackColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALWeekendDay_BackColor
            End Get
        End Property

        Public ReadOnly Property CALWeekendDay_FontFamilyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALWeekendDay_FontFamily
            End Get
        End Property

        Public ReadOnly Property CALWeekendDay_FontSizeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALWeekendDay_FontSize
            End Get
        End Property

        Public ReadOnly Property CALWeekendDay_FontStyleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALWeekendDay_FontStyle
            End Get
        End Property

        Public ReadOnly Property CALWeekendDay_FontWeightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALWeekendDay_FontWeight
            End Get
        End Property

        Public ReadOnly Property CALWeekendDay_FontVariantColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALWeekendDay_FontVariant
            End Get
        End Property

        Public ReadOnly Property CALWeekendDay_TextAlignColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALWeekendDay_TextAlign
            End Get
        End Property

        Public ReadOnly Property CALWeekendDay_TextTransformationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALWeekendDay_TextTransformation
            End Get
        End Property

        Public ReadOnly Property CALWeekendDay_TextDecorationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALWeekendDay_TextDecoration
            End Get
        End Property

        Public ReadOnly Property CALWeekendDay_BorderColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALWeekendDay_BorderColor
            End Get
        End Property

        Public ReadOnly Property CALWeekendDay_BorderWidthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALWeekendDay_BorderWidth
            End Get
        End Property

        Public ReadOnly Property CALWeekendDay_BorderStyleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALWeekendDay_BorderStyle
            End Get
        End Property

        ''' <summary>
        ''' CALOtherMonthDay_ group, again the thirteen suffixes in the CALTitle_ order.
        ''' </summary>
        Public ReadOnly Property CALOtherMonthDay_ForeColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALOtherMonthDay_ForeColor
            End Get
        End Property

        Public ReadOnly Property CALOtherMonthDay_BackColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALOtherMonthDay_BackColor
            End Get
        End Property

        Public ReadOnly Property CALOtherMonthDay_FontFamilyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALOtherMonthDay_FontFamily
            End Get
        End Property

        Public ReadOnly Property CALOtherMonthDay_FontSizeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALOtherMonthDay_FontSize
            End Get
        End Property

        Public ReadOnly Property CALOtherMonthDay_FontStyleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALOtherMonthDay_FontStyle
            End Get
        End Property

        Public ReadOnly Property CALOtherMonthDay_FontWeightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALOtherMonthDay_FontWeight
            End Get
        End Property

        Public ReadOnly Property CALOtherMonthDay_FontVariantColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALOtherMonthDay_FontVariant
            End Get
        End Property

        Public ReadOnly Property CALOtherMonthDay_TextAlignColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALOtherMonthDay_TextAlign
            End Get
        End Property

        Public ReadOnly Property CALOtherMonthDay_TextTransformationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALOtherMonthDay_TextTransformation
            End Get
        End Property

        Public ReadOnly Property CALOtherMonthDay_TextDecorationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALOtherMonthDay_TextDecoration
            End Get
        End Property

        Public ReadOnly Property CALOtherMonthDay_BorderColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALOtherMonthDay_BorderColor
            End Get
        End Property

        Public ReadOnly Property CALOtherMonthDay_BorderWidthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALOtherMonthDay_BorderWidth
            End Get
        End Property

        Public ReadOnly Property CALOtherMonthDay_BorderStyleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALOtherMonthDay_BorderStyle
            End Get
        End Property

        ''' <summary>
        ''' Expr1 sits between the CALOtherMonthDay_ and CALToday_ groups and follows none of their
        ''' naming. Its accessor and null helpers work like those of any other column.
        ''' </summary>
        Public ReadOnly Property Expr1Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnExpr1
            End Get
        End Property

        ''' <summary>
        ''' CALToday_ group, thirteen columns in the usual order.
        ''' </summary>
        Public ReadOnly Property CALToday_ForeColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALToday_ForeColor
            End Get
        End Property

        Public ReadOnly Property CALToday_BackColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALToday_BackColor
            End Get
        End Property

        Public ReadOnly Property CALToday_FontFamilyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALToday_FontFamily
            End Get
        End Property

        Public ReadOnly Property CALToday_FontSizeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALToday_FontSize
            End Get
        End Property

        Public ReadOnly Property CALToday_FontStyleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALToday_FontStyle
            End Get
        End Property

        Public ReadOnly Property CALToday_FontWeightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALToday_FontWeight
            End Get
        End Property

        Public ReadOnly Property CALToday_FontVariantColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALToday_FontVariant
            End Get
        End Property

        Public ReadOnly Property CALToday_TextAlignColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALToday_TextAlign
            End Get
        End Property

        Public ReadOnly Property CALToday_TextTransformationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALToday_TextTransformation
            End Get
        End Property

        Public ReadOnly Property CALToday_TextDecorationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALToday_TextDecoration
            End Get
        End Property

        Public ReadOnly Property CALToday_BorderColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALToday_BorderColor
            End Get
        End Property

        Public ReadOnly Property CALToday_BorderWidthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALToday_BorderWidth
            End Get
        End Property

        Public ReadOnly Property CALToday_BorderStyleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALToday_BorderStyle
            End Get
        End Property

        ''' <summary>
        ''' CALSelectedDay_ group, the last of the seven. Its BorderStyle accessor is the final
        ''' column property before the row-collection members.
        ''' </summary>
        Public ReadOnly Property CALSelectedDay_ForeColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALSelectedDay_ForeColor
            End Get
        End Property

        Public ReadOnly Property CALSelectedDay_BackColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALSelectedDay_BackColor
            End Get
        End Property

        Public ReadOnly Property CALSelectedDay_FontFamilyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALSelectedDay_FontFamily
            End Get
        End Property

        Public ReadOnly Property CALSelectedDay_FontSizeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALSelectedDay_FontSize
            End Get
        End Property

        Public ReadOnly Property CALSelectedDay_FontStyleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALSelectedDay_FontStyle
            End Get
        End Property

        Public ReadOnly Property CALSelectedDay_FontWeightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALSelectedDay_FontWeight
            End Get
        End Property

        Public ReadOnly Property CALSelectedDay_FontVariantColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALSelectedDay_FontVariant
            End Get
        End Property

        Public ReadOnly Property CALSelectedDay_TextAlignColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALSelectedDay_TextAlign
            End Get
        End Property

        Public ReadOnly Property CALSelectedDay_TextTransformationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALSelectedDay_TextTransformation
            End Get
        End Property

        Public ReadOnly Property CALSelectedDay_TextDecorationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALSelectedDay_TextDecoration
            End Get
        End Property

        Public ReadOnly Property CALSelectedDay_BorderColorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALSelectedDay_BorderColor
            End Get
        End Property

        Public ReadOnly Property CALSelectedDay_BorderWidthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALSelectedDay_BorderWidth
            End Get
        End Property

        Public ReadOnly Property CALSelectedDay_BorderStyleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCALSelectedDay_BorderStyle
            End Get
        End Property

        ''' <summary>
        ''' Counts every row in Rows, including rows marked Deleted whose deletion has not yet been
        ''' accepted.
        ''' </summary>
        <Global.System.ComponentModel.Browsable(False)>
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        ''' <summary>
        ''' Indexes Rows directly, so an index outside 0 to Count - 1 throws
        ''' IndexOutOfRangeException. The cast expects every row of the table to be a
        ''' WebPreferencesRow.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal index As Integer) As WebPreferencesRow
            Get
                Return CType(Me.Rows(index), WebPreferencesRow)
            End Get
        End Property

        ''' <summary>
        ''' The four typed events use WebPreferencesRowChangeEventHandler, so handlers receive the
        ''' row already typed along with its DataRowAction.
        ''' </summary>
        Public Event WebPreferencesRowChanging As WebPreferencesRowChangeEventHandler

        Public Event WebPreferencesRowChanged As WebPreferencesRowChangeEventHandler

        Public Event WebPreferencesRowDeleting As WebPreferencesRowChangeEventHandler

        Public Event WebPreferencesRowDeleted As WebPreferencesRowChangeEventHandler

        ''' <summary>
        ''' The row must have been created by this table and not yet added; adding a row already in
        ''' the table throws ArgumentException. A successful add raises RowChanging and RowChanged
        ''' with action Add and leaves the row Added.
        ''' </summary>
        Public Overloads Sub AddWebPreferencesRow(ByVal row As WebPreferencesRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class WebPreferencesRow

        ''' <summary>
        ''' True when ID holds DBNull. Like every IsXNull helper here, it reads the row's current
        ''' value, so on a row marked Deleted it throws DeletedRowInaccessibleException.
        ''' </summary>
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.IDColumn)
        End Function

        ''' <summary>
        ''' Writes DBNull into ID. If the column disallows nulls, the write is rejected with
        ''' NoNullAllowedException; otherwise a row that was Unchanged becomes Modified.
        ''' </summary>
        Public Sub SetIDNull()
            Me(Me.tableWebPreferences.IDColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' CALDayHeader_ helpers, one Is/Set pair per column. After SetCALDayHeader_FontWeightNull,
        ''' IsCALDayHeader_FontWeightNull returns True until a value is stored again.
        ''' </summary>
        Public Function IsCALDayHeader_FontWeightNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALDayHeader_FontWeightColumn)
        End Function

        ''' <summary>
        ''' Each Set*Null call is a separate change. Outside BeginEdit it raises RowChanging and
        ''' RowChanged on every call. Inside BeginEdit the events wait for EndEdit, where a single
        ''' Change covers all the writes.
        ''' </summary>
        Public Sub SetCALDayHeader_FontWeightNull()
            Me(Me.tableWebPreferences.CALDayHeader_FontWeightColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALDayHeader_FontVariantNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALDayHeader_FontVariantColumn)
        End Function

        ''' <summary>
        ''' Convert.DBNull is the same object as DBNull.Value, so rows cleared here compare equal to
        ''' DBNull.Value and pass any IsXNull check.
        ''' </summary>
        Public Sub SetCALDayHeader_FontVariantNull()
            Me(Me.tableWebPreferences.CALDayHeader_FontVariantColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALDayHeader_TextAlignNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALDayHeader_TextAlignColumn)
        End Function

        Public Sub SetCALDayHeader_TextAlignNull()
            Me(Me.tableWebPreferences.CALDayHeader_TextAlignColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' RejectChanges on the row restores the value a Set*Null call overwrote, as long as
        ''' AcceptChanges has not run since. After AcceptChanges the DBNull becomes the original
        ''' value.
        ''' </summary>
        Public Function IsCALDayHeader_TextTransformationNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALDayHeader_TextTransformationColumn)
        End Function

        Public Sub SetCALDayHeader_TextTransformationNull()
            Me(Me.tableWebPreferences.CALDayHeader_TextTransformationColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALDayHeader_TextDecorationNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALDayHeader_TextDecorationColumn)
        End Function

        Public Sub SetCALDayHeader_TextDecorationNull()
            Me(Me.tableWebPreferences.CALDayHeader_TextDecorationColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' A row in the Added state stays Added after a Set*Null call; only rows that were
        ''' Unchanged move to Modified. GetChanges therefore returns both kinds.
        ''' </summary>
        Public Function IsCALDayHeader_BorderColorNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALDayHeader_BorderColorColumn)
        End Function

        Public Sub SetCALDayHeader_BorderColorNull()
            Me(Me.tableWebPreferences.CALDayHeader_BorderColorColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALDayHeader_BorderWidthNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALDayHeader_BorderWidthColumn)
        End Function

        Public Sub SetCALDayHeader_BorderWidthNull()
            Me(Me.tableWebPreferences.CALDayHeader_BorderWidthColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALDayHeader_BorderStyleNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALDayHeader_BorderStyleColumn)
        End Function

        Public Sub SetCALDayHeader_BorderStyleNull()
            Me(Me.tableWebPreferences.CALDayHeader_BorderStyleColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' CALDay_ helpers, in the usual suffix order. With EnforceConstraints True on the set,
        ''' each write is checked against the table's constraints when it is made.
        ''' </summary>
        Public Function IsCALDay_ForeColorNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALDay_ForeColorColumn)
        End Function

        Public Sub SetCALDay_ForeColorNull()
            Me(Me.tableWebPreferences.CALDay_ForeColorColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALDay_BackColorNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALDay_BackColorColumn)
        End Function

        Public Sub SetCALDay_BackColorNull()
            Me(Me.tableWebPreferences.CALDay_BackColorColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' A DBNull value is an object, not Nothing, so testing the indexer result with Is Nothing
        ''' gives False for a cleared column. The IsXNull helpers are the reliable test.
        ''' </summary>
        Public Function IsCALDay_FontFamilyNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALDay_FontFamilyColumn)
        End Function

        Public Sub SetCALDay_FontFamilyNull()
            Me(Me.tableWebPreferences.CALDay_FontFamilyColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALDay_FontSizeNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALDay_FontSizeColumn)
        End Function

        Public Sub SetCALDay_FontSizeNull()
            Me(Me.tableWebPreferences.CALDay_FontSizeColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' Is*Null tests only the value, not the row state. A detached row from NewRow that was
        ''' never given a value reports True for every column whose DefaultValue is DBNull.
        ''' </summary>
        Public Function IsCALDay_FontStyleNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALDay_FontStyleColumn)
        End Function

        Public Sub SetCALDay_FontStyleNull()
            Me(Me.tableWebPreferences.CALDay_FontStyleColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALDay_FontWeightNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALDay_FontWeightColumn)
        End Function

        Public Sub SetCALDay_FontWeightNull()
            Me(Me.tableWebPreferences.CALDay_FontWeightColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALDay_FontVariantNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALDay_FontVariantColumn)
        End Function

        Public Sub SetCALDay_FontVariantNull()
            Me(Me.tableWebPreferences.CALDay_FontVariantColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALDay_TextAlignNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALDay_TextAlignColumn)
        End Function

        Public Sub SetCALDay_TextAlignNull()
            Me(Me.tableWebPreferences.CALDay_TextAlignColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALDay_TextTransformationNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALDay_TextTransformationColumn)
        End Function

        Public Sub SetCALDay_TextTransformationNull()
            Me(Me.tableWebPreferences.CALDay_TextTransformationColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALDay_TextDecorationNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALDay_TextDecorationColumn)
        End Function

        Public Sub SetCALDay_TextDecorationNull()
            Me(Me.tableWebPreferences.CALDay_TextDecorationColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALDay_BorderColorNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALDay_BorderColorColumn)
        End Function

        Public Sub SetCALDay_BorderColorNull()
            Me(Me.tableWebPreferences.CALDay_BorderColorColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALDay_BorderWidthNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALDay_BorderWidthColumn)
        End Function

        Public Sub SetCALDay_BorderWidthNull()
            Me(Me.tableWebPreferences.CALDay_BorderWidthColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALDay_BorderStyleNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALDay_BorderStyleColumn)
        End Function

        Public Sub SetCALDay_BorderStyleNull()
            Me(Me.tableWebPreferences.CALDay_BorderStyleColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' CALWeekendDay_ helpers, one Is/Set pair per suffix, each indexing with the matching
        ''' accessor.
        ''' </summary>
        Public Function IsCALWeekendDay_ForeColorNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALWeekendDay_ForeColorColumn)
        End Function

        Public Sub SetCALWeekendDay_ForeColorNull()
            Me(Me.tableWebPreferences.CALWeekendDay_ForeColorColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALWeekendDay_BackColorNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALWeekendDay_BackColorColumn)
        End Function

        Public Sub SetCALWeekendDay_BackColorNull()
            Me(Me.tableWebPreferences.CALWeekendDay_BackColorColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALWeekendDay_FontFamilyNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALWeekendDay_FontFamilyColumn)
        End Function

        Public Sub SetCALWeekendDay_FontFamilyNull()
            Me(Me.tableWebPreferences.CALWeekendDay_FontFamilyColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALWeekendDay_FontSizeNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALWeekendDay_FontSizeColumn)
        End Function

        Public Sub SetCALWeekendDay_FontSizeNull()
            Me(Me.tableWebPreferences.CALWeekendDay_FontSizeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALWeekendDay_FontStyleNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALWeekendDay_FontStyleColumn)
        End Function

        Public Sub SetCALWeekendDay_FontStyleNull()
            Me(Me.tableWebPreferences.CALWeekendDay_FontStyleColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' As with every Set helper, calling it on a row marked Deleted throws
        ''' DeletedRowInaccessibleException rather than changing the value.
        ''' </summary>
        Public Function IsCALWeekendDay_FontWeightNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALWeekendDay_FontWeightColumn)
        End Function

        Public Sub SetCALWeekendDay_FontWeightNull()
            Me(Me.tableWebPreferences.CALWeekendDay_FontWeightColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALWeekendDay_FontVariantNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALWeekendDay_FontVariantColumn)
        End Function

        Public Sub SetCALWeekendDay_FontVariantNull()
            Me(Me.tableWebPreferences.CALWeekendDay_FontVariantColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALWeekendDay_TextAlignNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALWeekendDay_TextAlignColumn)
        End Function

        Public Sub SetCALWeekendDay_TextAlignNull()
            Me(Me.tableWebPreferences.CALWeekendDay_TextAlignColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALWeekendDay_TextTransformationNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALWeekendDay_TextTransformationColumn)
        End Function

        Public Sub SetCALWeekendDay_TextTransformationNull()
            Me(Me.tableWebPreferences.CALWeekendDay_TextTransformationColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALWeekendDay_TextDecorationNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALWeekendDay_TextDecorationColumn)
        End Function

        Public Sub SetCALWeekendDay_TextDecorationNull()
            Me(Me.tableWebPreferences.CALWeekendDay_TextDecorationColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALWeekendDay_BorderColorNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALWeekendDay_BorderColorColumn)
        End Function

        Public Sub SetCALWeekendDay_BorderColorNull()
            Me(Me.tableWebPreferences.CALWeekendDay_BorderColorColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALWeekendDay_BorderWidthNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALWeekendDay_BorderWidthColumn)
        End Function

        Public Sub SetCALWeekendDay_BorderWidthNull()
            Me(Me.tableWebPreferences.CALWeekendDay_BorderWidthColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALWeekendDay_BorderStyleNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALWeekendDay_BorderStyleColumn)
        End Function

        Public Sub SetCALWeekendDay_BorderStyleNull()
            Me(Me.tableWebPreferences.CALWeekendDay_BorderStyleColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' CALOtherMonthDay_ helpers, one pair per suffix in the CALTitle_ order.
        ''' </summary>
        Public Function IsCALOtherMonthDay_ForeColorNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALOtherMonthDay_ForeColorColumn)
        End Function

        Public Sub SetCALOtherMonthDay_ForeColorNull()
            Me(Me.tableWebPreferences.CALOtherMonthDay_ForeColorColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALOtherMonthDay_BackColorNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALOtherMonthDay_BackColorColumn)
        End Function

        Public Sub SetCALOtherMonthDay_BackColorNull()
            Me(Me.tableWebPreferences.CALOtherMonthDay_BackColorColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALOtherMonthDay_FontFamilyNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALOtherMonthDay_FontFamilyColumn)
        End Function

        Public Sub SetCALOtherMonthDay_FontFamilyNull()
            Me(Me.tableWebPreferences.CALOtherMonthDay_FontFamilyColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALOtherMonthDay_FontSizeNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALOtherMonthDay_FontSizeColumn)
        End Function

        Public Sub SetCALOtherMonthDay_FontSizeNull()
            Me(Me.tableWebPreferences.CALOtherMonthDay_FontSizeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALOtherMonthDay_FontStyleNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALOtherMonthDay_FontStyleColumn)
        End Function

        Public Sub SetCALOtherMonthDay_FontStyleNull()
            Me(Me.tableWebPreferences.CALOtherMonthDay_FontStyleColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALOtherMonthDay_FontWeightNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALOtherMonthDay_FontWeightColumn)
        End Function

        Public Sub SetCALOtherMonthDay_FontWeightNull()
            Me(Me.tableWebPreferences.CALOtherMonthDay_FontWeightColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALOtherMonthDay_FontVariantNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALOtherMonthDay_FontVariantColumn)
        End Function

        Public Sub SetCALOtherMonthDay_FontVariantNull()
            Me(Me.tableWebPreferences.CALOtherMonthDay_FontVariantColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALOtherMonthDay_TextAlignNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALOtherMonthDay_TextAlignColumn)
        End Function

        Public Sub SetCALOtherMonthDay_TextAlignNull()
            Me(Me.tableWebPreferences.CALOtherMonthDay_TextAlignColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALOtherMonthDay_TextTransformationNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALOtherMonthDay_TextTransformationColumn)
        End Function

        Public Sub SetCALOtherMonthDay_TextTransformationNull()
            Me(Me.tableWebPreferences.CALOtherMonthDay_TextTransformationColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALOtherMonthDay_TextDecorationNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALOtherMonthDay_TextDecorationColumn)
        End Function

        Public Sub SetCALOtherMonthDay_TextDecorationNull()
            Me(Me.tableWebPreferences.CALOtherMonthDay_TextDecorationColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALOtherMonthDay_BorderColorNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALOtherMonthDay_BorderColorColumn)
        End Function

        Public Sub SetCALOtherMonthDay_BorderColorNull()
            Me(Me.tableWebPreferences.CALOtherMonthDay_BorderColorColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALOtherMonthDay_BorderWidthNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALOtherMonthDay_BorderWidthColumn)
        End Function

        Public Sub SetCALOtherMonthDay_BorderWidthNull()
            Me(Me.tableWebPreferences.CALOtherMonthDay_BorderWidthColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALOtherMonthDay_BorderStyleNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALOtherMonthDay_BorderStyleColumn)
        End Function

        Public Sub SetCALOtherMonthDay_BorderStyleNull()
            Me(Me.tableWebPreferences.CALOtherMonthDay_BorderStyleColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' The Expr1 pair follows the same rules as the style columns: Is tests for DBNull, Set
        ''' writes it.
        ''' </summary>
        Public Function IsExpr1Null() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.Expr1Column)
        End Function

        Public Sub SetExpr1Null()
            Me(Me.tableWebPreferences.Expr1Column) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' CALToday_ helpers, one pair per suffix.
        ''' </summary>
        Public Function IsCALToday_ForeColorNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALToday_ForeColorColumn)
        End Function

        Public Sub SetCALToday_ForeColorNull()
            Me(Me.tableWebPreferences.CALToday_ForeColorColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALToday_BackColorNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALToday_BackColorColumn)
        End Function

        Public Sub SetCALToday_BackColorNull()
            Me(Me.tableWebPreferences.CALToday_BackColorColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALToday_FontFamilyNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALToday_FontFamilyColumn)
        End Function

        Public Sub SetCALToday_FontFamilyNull()
            Me(Me.tableWebPreferences.CALToday_FontFamilyColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALToday_FontSizeNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALToday_FontSizeColumn)
        End Function

        Public Sub SetCALToday_FontSizeNull()
            Me(Me.tableWebPreferences.CALToday_FontSizeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALToday_FontStyleNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALToday_FontStyleColumn)
        End Function

        Public Sub SetCALToday_FontStyleNull()
            Me(Me.tableWebPreferences.CALToday_FontStyleColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALToday_FontWeightNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALToday_FontWeightColumn)
        End Function

        Public Sub SetCALToday_FontWeightNull()
            Me(Me.tableWebPreferences.CALToday_FontWeightColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALToday_FontVariantNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALToday_FontVariantColumn)
        End Function

        Public Sub SetCALToday_FontVariantNull()
            Me(Me.tableWebPreferences.CALToday_FontVariantColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALToday_TextAlignNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALToday_TextAlignColumn)
        End Function

        Public Sub SetCALToday_TextAlignNull()
            Me(Me.tableWebPreferences.CALToday_TextAlignColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALToday_TextTransformationNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALToday_TextTransformationColumn)
        End Function

        Public Sub SetCALToday_TextTransformationNull()
            Me(Me.tableWebPreferences.CALToday_TextTransformationColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALToday_TextDecorationNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALToday_TextDecorationColumn)
        End Function

        Public Sub SetCALToday_TextDecorationNull()
            Me(Me.tableWebPreferences.CALToday_TextDecorationColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALToday_BorderColorNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALToday_BorderColorColumn)
        End Function

        Public Sub SetCALToday_BorderColorNull()
            Me(Me.tableWebPreferences.CALToday_BorderColorColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALToday_BorderWidthNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALToday_BorderWidthColumn)
        End Function

        Public Sub SetCALToday_BorderWidthNull()
            Me(Me.tableWebPreferences.CALToday_BorderWidthColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALToday_BorderStyleNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALToday_BorderStyleColumn)
        End Function

        Public Sub SetCALToday_BorderStyleNull()
            Me(Me.tableWebPreferences.CALToday_BorderStyleColumn) = Global.System.Convert.DBNull
        End Sub

        ''' <summary>
        ''' CALSelectedDay_ helpers, the last group of pairs, ending with BorderStyle.
        ''' </summary>
        Public Function IsCALSelectedDay_ForeColorNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALSelectedDay_ForeColorColumn)
        End Function

        Public Sub SetCALSelectedDay_ForeColorNull()
            Me(Me.tableWebPreferences.CALSelectedDay_ForeColorColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALSelectedDay_BackColorNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALSelectedDay_BackColorColumn)
        End Function

        Public Sub SetCALSelectedDay_BackColorNull()
            Me(Me.tableWebPreferences.CALSelectedDay_BackColorColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALSelectedDay_FontFamilyNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALSelectedDay_FontFamilyColumn)
        End Function

        Public Sub SetCALSelectedDay_FontFamilyNull()
            Me(Me.tableWebPreferences.CALSelectedDay_FontFamilyColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALSelectedDay_FontSizeNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALSelectedDay_FontSizeColumn)
        End Function

        Public Sub SetCALSelectedDay_FontSizeNull()
            Me(Me.tableWebPreferences.CALSelectedDay_FontSizeColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALSelectedDay_FontStyleNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALSelectedDay_FontStyleColumn)
        End Function

        Public Sub SetCALSelectedDay_FontStyleNull()
            Me(Me.tableWebPreferences.CALSelectedDay_FontStyleColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALSelectedDay_FontWeightNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALSelectedDay_FontWeightColumn)
        End Function

        Public Sub SetCALSelectedDay_FontWeightNull()
            Me(Me.tableWebPreferences.CALSelectedDay_FontWeightColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALSelectedDay_FontVariantNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALSelectedDay_FontVariantColumn)
        End Function

        Public Sub SetCALSelectedDay_FontVariantNull()
            Me(Me.tableWebPreferences.CALSelectedDay_FontVariantColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALSelectedDay_TextAlignNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALSelectedDay_TextAlignColumn)
        End Function

        Public Sub SetCALSelectedDay_TextAlignNull()
            Me(Me.tableWebPreferences.CALSelectedDay_TextAlignColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALSelectedDay_TextTransformationNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALSelectedDay_TextTransformationColumn)
        End Function

        Public Sub SetCALSelectedDay_TextTransformationNull()
            Me(Me.tableWebPreferences.CALSelectedDay_TextTransformationColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALSelectedDay_TextDecorationNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALSelectedDay_TextDecorationColumn)
        End Function

        Public Sub SetCALSelectedDay_TextDecorationNull()
            Me(Me.tableWebPreferences.CALSelectedDay_TextDecorationColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALSelectedDay_BorderColorNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALSelectedDay_BorderColorColumn)
        End Function

        Public Sub SetCALSelectedDay_BorderColorNull()
            Me(Me.tableWebPreferences.CALSelectedDay_BorderColorColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALSelectedDay_BorderWidthNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALSelectedDay_BorderWidthColumn)
        End Function

        Public Sub SetCALSelectedDay_BorderWidthNull()
            Me(Me.tableWebPreferences.CALSelectedDay_BorderWidthColumn) = Global.System.Convert.DBNull
        End Sub

        Public Function IsCALSelectedDay_BorderStyleNull() As Boolean
            Return Me.IsNull(Me.tableWebPreferences.CALSelectedDay_BorderStyleColumn)
        End Function

        Public Sub SetCALSelectedDay_BorderStyleNull()
            Me(Me.tableWebPreferences.CALSelectedDay_BorderStyleColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    ''' <summary>
    ''' Delegate for the four typed table events. Declared at DataSet level so the table and its
    ''' handlers share one type.
    ''' </summary>
    Public Delegate Sub WebPreferencesRowChangeEventHandler(ByVal sender As Object, ByVal e As WebPreferencesRowChangeEvent)

    ''' <summary>
    ''' Event arguments holding the typed row and its action. Both are set once in the constructor
    ''' and exposed only through read-only properties.
    ''' </summary>
    Public Class WebPreferencesRowChangeEvent
        Inherits Global.System.EventArgs

        Private eventRow As WebPreferencesRow
        Private eventAction As Global.System.Data.DataRowAction

        ''' <summary>
        ''' Stores the row reference as given; Nothing is accepted and then returned by Row.
        ''' </summary>
        Public Sub New(ByVal row As WebPreferencesRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        Public ReadOnly Property Row() As WebPreferencesRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' The DataRowAction the table reported for the change, such as Add, Change, Delete or
        ''' Commit.
        ''' </summary>
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
