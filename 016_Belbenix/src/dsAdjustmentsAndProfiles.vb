' Gives typed access to the cells of one row in the Adjustments table of a DataSet. Each property
' getter reads its cell through the DataRow indexer, using a column object from tableAdjustments,
' and casts the result to the column's .NET type. When the cell holds DBNull the cast throws
' InvalidCastException, and the getter rethrows it as a StrongTypingException that names the
' column. Each setter writes through the same indexer, so DataRow itself does the type checks,
' raises the change events and tracks row state. The IsXNull functions and SetXNull subs at the
' end test for or store DBNull in further columns without any exception.
Partial Public Class dsAdjustmentsAndProfiles
    Inherits Global.System.Data.DataSet
    
    Partial Public Class AdjustmentsRow
        Inherits Global.System.Data.DataRow
        
        ''' <summary>
        ''' Reads and writes the EmployeesPT cell as a Decimal. DebuggerNonUserCode makes the
        ''' debugger step over this accessor by default, so a StrongTypingException from here shows
        ''' up at the caller's line.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EmployeesPT() As Decimal
            Get
                Try 
                    ' The indexer returns the Default version of the cell as Object, and CType
                    ' unboxes it. A stored 12.5 comes back as 12.5D. DBNull cannot be unboxed to
                    ' Decimal, so it raises InvalidCastException, which the Catch below handles.
                    Return CType(Me(Me.tableAdjustments.EmployeesPTColumn),Decimal)
                Catch e As Global.System.InvalidCastException
                    ' Only InvalidCastException is caught. Other failures pass out unwrapped, such
                    ' as DeletedRowInaccessibleException when the row has been deleted. The
                    ' original exception is kept as InnerException.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EmployeesPT' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writing through the indexer raises the table's ColumnChanging and ColumnChanged
                ' events. For an attached row in the Unchanged state, it also moves RowState to
                ' Modified. Decimal is a value type, so assigning Nothing stores 0 and not DBNull.
                Me(Me.tableAdjustments.EmployeesPTColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String view of the NAICSCode cell, with the same read and write path as EmployeesPT.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property NAICSCode() As String
            Get
                Try 
                    ' An empty string in the cell is a real value and is returned as is. Only
                    ' DBNull fails this cast, so a blank code and an absent one reach callers
                    ' differently: one as a value, the other as an exception.
                    Return CType(Me(Me.tableAdjustments.NAICSCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'NAICSCode' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                ' Nothing here trims, formats or checks the text. The string goes straight to
                ' DataRow, which enforces only the column's own settings, such as rejecting text
                ' longer than a MaxLength that has been set.
                Me(Me.tableAdjustments.NAICSCodeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SicCode() As String
            Get
                Try 
                    ' Read with the same cast as NAICSCode. The two columns are independent, and
                    ' neither accessor keeps one in step with the other.
                    Return CType(Me(Me.tableAdjustments.SicCodeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SicCode' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writing SicCode leaves NAICSCode untouched, and the reverse is also true.
                Me(Me.tableAdjustments.SicCodeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Plain String accessor. A row whose Referredby cell was never filled raises
        ''' StrongTypingException on read, so callers that may meet such rows can test the cell with
        ''' the row's IsNull method first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Referredby() As String
            Get
                Try 
                    ' A non-null value goes through CType unchanged because the column already
                    ' holds a String.
                    Return CType(Me(Me.tableAdjustments.ReferredbyColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Referredby' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdjustments.ReferredbyColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' SalFormal, SalInformal, SalMailLabel, Sal4, Sal5 and Sal6 are six separate String
        ''' columns with the same access code. Each accessor reads and writes only its own cell, so
        ''' changing one leaves the other five as they were.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SalFormal() As String
            Get
                Try 
                    ' If the row is in BeginEdit, this getter returns the proposed value, the one
                    ' assigned since BeginEdit. Otherwise it returns the current value. Every
                    ' getter in this class follows the Default version in the same way.
                    Return CType(Me(Me.tableAdjustments.SalFormalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SalFormal' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdjustments.SalFormalColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same pattern as SalFormal, bound to the SalInformal column object.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SalInformal() As String
            Get
                Try 
                    ' A DBNull SalInformal fails here even when SalFormal on the same row holds
                    ' text. Each cell is checked alone.
                    Return CType(Me(Me.tableAdjustments.SalInformalColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SalInformal' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdjustments.SalInformalColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String accessor for SalMailLabel. Its getter and setter both name SalMailLabelColumn,
        ''' and they must keep naming the same column for reads and writes to agree.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SalMailLabel() As String
            Get
                Try 
                    Return CType(Me(Me.tableAdjustments.SalMailLabelColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SalMailLabel' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                ' The assignment is checked against the column's DataType by DataRow, so a String
                ' always fits this column.
                Me(Me.tableAdjustments.SalMailLabelColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Sal4 holds whatever string was stored. Nothing in this accessor ties it to the other Sal
        ''' columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Sal4() As String
            Get
                Try 
                    Return CType(Me(Me.tableAdjustments.Sal4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Sal4' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdjustments.Sal4Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same pattern as Sal4, bound to Sal5Column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Sal5() As String
            Get
                Try 
                    Return CType(Me(Me.tableAdjustments.Sal5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Sal5' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdjustments.Sal5Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same pattern again, bound to Sal6Column. Reading it on a row where only Sal4 and Sal5
        ''' were filled still raises StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Sal6() As String
            Get
                Try 
                    Return CType(Me(Me.tableAdjustments.Sal6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Sal6' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdjustments.Sal6Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gender is stored and returned as free text. Neither path checks it against a set of
        ''' allowed values.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Gender() As String
            Get
                Try 
                    ' Case and spacing are preserved. A stored "f" and a stored "F" come back as
                    ' different strings.
                    Return CType(Me(Me.tableAdjustments.GenderColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Gender' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdjustments.GenderColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' The SSN text is returned exactly as stored and written back unchanged, with no
        ''' formatting applied in either direction.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SSN() As String
            Get
                Try 
                    Return CType(Me(Me.tableAdjustments.SSNColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SSN' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdjustments.SSNColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' TaxID follows the same String pattern and is independent of SSN. Both cells may hold
        ''' values, or either may be DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property TaxID() As String
            Get
                Try 
                    Return CType(Me(Me.tableAdjustments.TaxIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TaxID' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdjustments.TaxIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Date accessor. A DBNull birth date raises StrongTypingException instead of yielding
        ''' Date.MinValue, so on read an absent date cannot be mistaken for a real one.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BirthDate() As Date
            Get
                Try 
                    ' A stored date such as 3/14/1980 00:00 is unboxed unchanged. The time part is
                    ' kept if one was stored.
                    Return CType(Me(Me.tableAdjustments.BirthDateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BirthDate' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                ' Assigning Nothing stores 1/1/0001 00:00:00 as a real date, because Nothing for a
                ' Date is its default value, not DBNull. A later read then returns that date with
                ' no exception.
                Me(Me.tableAdjustments.BirthDateColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Expr2 is a Date column, read and written the same way as BirthDate.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Expr2() As Date
            Get
                Try 
                    Return CType(Me(Me.tableAdjustments.Expr2Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Expr2' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                ' As with BirthDate, assigning Nothing here stores the default date and not
                ' DBNull.
                Me(Me.tableAdjustments.Expr2Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Expr3 is another Date column, independent of Expr2 and following the same rules.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Expr3() As Date
            Get
                Try 
                    Return CType(Me(Me.tableAdjustments.Expr3Column),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Expr3' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdjustments.Expr3Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' UC1 through UC10 are ten String columns that share one pattern. Each accessor's getter
        ''' and setter name the same column object, and that pairing must hold for a value written
        ''' to be read back.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UC1() As String
            Get
                Try 
                    ' DBNull in UC1 raises the typed exception. An empty string is returned
                    ' normally.
                    Return CType(Me(Me.tableAdjustments.UC1Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UC1' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdjustments.UC1Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same pattern as UC1, bound to UC2Column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UC2() As String
            Get
                Try 
                    Return CType(Me(Me.tableAdjustments.UC2Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UC2' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdjustments.UC2Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same pattern, bound to UC3Column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UC3() As String
            Get
                Try 
                    Return CType(Me(Me.tableAdjustments.UC3Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UC3' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdjustments.UC3Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same pattern, bound to UC4Column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UC4() As String
            Get
                Try 
                    Return CType(Me(Me.tableAdjustments.UC4Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UC4' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                ' Writing UC4 raises the change events for that column only. The other UC columns
                ' see no event.
                Me(Me.tableAdjustments.UC4Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same pattern, bound to UC5Column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UC5() As String
            Get
                Try 
                    Return CType(Me(Me.tableAdjustments.UC5Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UC5' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdjustments.UC5Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same pattern, bound to UC6Column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UC6() As String
            Get
                Try 
                    Return CType(Me(Me.tableAdjustments.UC6Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UC6' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdjustments.UC6Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same pattern, bound to UC7Column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UC7() As String
            Get
                Try 
                    Return CType(Me(Me.tableAdjustments.UC7Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UC7' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdjustments.UC7Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same pattern, bound to UC8Column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UC8() As String
            Get
                Try 
                    Return CType(Me(Me.tableAdjustments.UC8Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UC8' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdjustments.UC8Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same pattern, bound to UC9Column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UC9() As String
            Get
                Try 
                    Return CType(Me(Me.tableAdjustments.UC9Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UC9' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdjustments.UC9Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' UC10 closes the group. Its error message names the column 'UC10', which tells it apart
        ''' from UC1 when a failure is read from logs.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UC10() As String
            Get
                Try 
                    Return CType(Me(Me.tableAdjustments.UC10Column),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UC10' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdjustments.UC10Column) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String accessor for UserName. The value passes through unchanged in both directions.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UserName() As String
            Get
                Try 
                    Return CType(Me(Me.tableAdjustments.UserNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UserName' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdjustments.UserNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same String pattern as UserName. The getter returns the stored text as is, and the
        ''' setter stores what it is given.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Password() As String
            Get
                Try 
                    Return CType(Me(Me.tableAdjustments.PasswordColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Password' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdjustments.PasswordColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' PreferedContact is free text. Nothing here limits it to a fixed set of choices.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PreferedContact() As String
            Get
                Try 
                    Return CType(Me(Me.tableAdjustments.PreferedContactColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PreferedContact' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdjustments.PreferedContactColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean accessor. DBNull is not read as False but raises StrongTypingException, so
        ''' callers reading an unset flag should check the row's IsNull first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Inactive() As Boolean
            Get
                Try 
                    ' A stored True or False unboxes directly. Only DBNull fails the cast.
                    Return CType(Me(Me.tableAdjustments.InactiveColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Inactive' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                ' Boolean is a value type, so assigning Nothing stores False and not DBNull.
                Me(Me.tableAdjustments.InactiveColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Date accessor for DateInactive. No code here links it to Inactive: setting the flag
        ''' leaves this date unchanged, and setting this date leaves the flag unchanged.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property DateInactive() As Date
            Get
                Try 
                    Return CType(Me(Me.tableAdjustments.DateInactiveColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DateInactive' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                ' As with the other Date setters, Nothing stores 1/1/0001 and not DBNull.
                Me(Me.tableAdjustments.DateInactiveColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' CustStatus is a String column stored as given. No code here relates it to Inactive.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property CustStatus() As String
            Get
                Try 
                    Return CType(Me(Me.tableAdjustments.CustStatusColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CustStatus' in table 'Adjustments' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableAdjustments.CustStatusColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns True when the AdjustmentAmount cell holds DBNull. Unlike a typed read of a null
        ''' cell, this test never raises StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsAdjustmentAmountNull() As Boolean
            ' DataRow.IsNull looks at the Default version of the cell. Inside BeginEdit it
            ' therefore reports on the proposed value, not the committed one.
            Return Me.IsNull(Me.tableAdjustments.AdjustmentAmountColumn)
        End Function
        
        ''' <summary>
        ''' Clears AdjustmentAmount by storing DBNull. After this call, IsAdjustmentAmountNull
        ''' returns True until a value is assigned again.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetAdjustmentAmountNull()
            ' Convert.DBNull is the same object as DBNull.Value. If the column's AllowDBNull is
            ' False, DataRow raises NoNullAllowedException.
            Me(Me.tableAdjustments.AdjustmentAmountColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Tests the AdjustmentDate cell for DBNull without reading it as a Date.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsAdjustmentDateNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.AdjustmentDateColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in AdjustmentDate. This differs from assigning a default date, which would
        ''' still count as a value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetAdjustmentDateNull()
            Me(Me.tableAdjustments.AdjustmentDateColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' True only for DBNull. A stored empty string in Descr gives False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDescrNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.DescrColumn)
        End Function
        
        ''' <summary>
        ''' Clearing Descr is a column change like any other: it raises the change events and marks
        ''' an Unchanged row Modified.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetDescrNull()
            Me(Me.tableAdjustments.DescrColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Checks ProfileID for DBNull. A ProfileID of 0 is a stored value and gives False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.ProfileIDColumn)
        End Function
        
        ''' <summary>
        ''' After this call the ProfileID cell holds DBNull, and IsProfileIDNull reports True.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetProfileIDNull()
            Me(Me.tableAdjustments.ProfileIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Checks ReferenceNum for DBNull through its column object, so the check does not depend
        ''' on the column's position in the table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsReferenceNumNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.ReferenceNumColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in ReferenceNum. The same NoNullAllowedException rule applies as for the
        ''' other SetXNull subs.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetReferenceNumNull()
            Me(Me.tableAdjustments.ReferenceNumColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Checks InvoiceNum for DBNull. It is independent of ReferenceNum, so both, either or
        ''' neither may be null.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsInvoiceNumNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.InvoiceNumColumn)
        End Function
        
        ''' <summary>
        ''' Clears InvoiceNum only. Other cells of the row keep their values.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetInvoiceNumNull()
            Me(Me.tableAdjustments.InvoiceNumColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Checks PaymentID for DBNull. As with ProfileID, a value of 0 is not null.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPaymentIDNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.PaymentIDColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in PaymentID, which raises the column-change events.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPaymentIDNull()
            Me(Me.tableAdjustments.PaymentIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Checks AdjustmentType for DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsAdjustmentTypeNull() As Boolean
            Return Me.IsNull(Me.tableAdjustments.AdjustmentTypeColumn)
        End Function
        
        ''' <summary>
        ''' Stores DBNull in AdjustmentType. If called inside BeginEdit, the change stays proposed
        ''' until EndEdit or CancelEdit.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetAdjustmentTypeNull()
            Me(Me.tableAdjustments.AdjustmentTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        ''' <summary>
        ''' Tells whether the DateCreated cell holds DBNull. A newly created row that was never
        ''' given DateCreated reports True, unless the column has a non-null DefaultValue.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsDateCreatedNull() As Boolean
            ' DataRow.IsNull accepts the column object directly, so no name lookup happens on each
            ' call.
            Return Me.IsNull(Me.tableAdjustments.DateCreatedColumn)
        End Function
        
    End Class
    
End Class
