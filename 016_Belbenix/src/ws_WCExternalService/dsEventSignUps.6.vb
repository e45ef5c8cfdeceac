' Gives each EventSignUps row typed read-write access to its invoice line item, payment,
' adjustment, invoice header, bill-to and ship-to columns. Every getter indexes the row with the
' matching column object held on the owning table through tableEventSignUps, converts the boxed
' cell with CType, and turns the InvalidCastException that a DBNull cell raises into a
' StrongTypingException naming the column and table. Every setter writes the value straight into
' the row indexer, so type checks, events and change tracking come from DataRow and DataColumn.
' With Option Strict Off, CType on these Object cells goes through Visual Basic runtime conversion
' rather than a plain unbox.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ws_WCExternalService
    
    Partial Public Class dsEventSignUps
        Inherits Global.System.Data.DataSet
        
        Partial Public Class EventSignUpsRow
            Inherits Global.System.Data.DataRow
            
            ''' <summary>
            ''' DebuggerNonUserCode makes the debugger step over these accessors when only user code
            ''' is shown, so a StrongTypingException surfaces at the caller's line. For a String
            ''' column the getter's only guard is the cast: a cell holding DBNull.Value cannot
            ''' become a String, so it throws rather than returning Nothing or an empty string.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property InvoiceLineItem_Options() As String
                Get
                    ' The Try covers only the read and conversion. An unknown column or a detached
                    ' row raises other exceptions, which pass through unchanged.
                    Try 
                        ' Indexing by the DataColumn object rather than by the name string skips a
                        ' name lookup, and it still works if the column's caption changes.
                        Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_OptionsColumn),String)
                    Catch e As Global.System.InvalidCastException
                        ' The InvalidCastException is passed as the inner exception, so callers
                        ' can still see the original conversion message when they catch
                        ' StrongTypingException.
                        Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_Options' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' No conversion happens here. The boxed String is handed to the row, and
                    ' DataRow raises ColumnChanging and ColumnChanged. If the row was Unchanged,
                    ' it becomes Modified. A property setter cannot store DBNull.Value, so
                    ' clearing the cell needs a direct write to the row indexer.
                    Me(Me.tableEventSignUps.InvoiceLineItem_OptionsColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' A Date getter cannot fall back to Date.MinValue for a missing value. A DBNull cell
            ''' fails the CType to Date and throws, so callers must test the cell for DBNull before
            ''' reading it.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property InvoiceLineItem_DateCreated() As Date
                Get
                    Try 
                        ' A boxed DateTime cell converts directly. Because Option Strict is Off, a
                        ' cell holding a date-formatted string would also be parsed by the
                        ' runtime, using the current culture.
                        Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_DateCreatedColumn),Date)
                    Catch e As Global.System.InvalidCastException
                        ' The two literals joined with & form one message ending in "is DBNull.",
                        ' so the text matches the one-line messages used for the other columns.
                        Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_DateCreated' in table 'EventSignUps' is DBNull"& _ 
                                ".", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.InvoiceLineItem_DateCreatedColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Same pattern as the creation date. Any code that reads both timestamps, for example
            ''' to compare them, has to handle DBNull in each cell separately, because either read
            ''' can throw.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property InvoiceLineItem_DateChanged() As Date
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_DateChangedColumn),Date)
                    Catch e As Global.System.InvalidCastException
                        ' The line break inside "DBNull" is only how the literal is split. The
                        ' joined message reads normally.
                        Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_DateChanged' in table 'EventSignUps' is DBNu"& _ 
                                "ll.", e)
                    End Try
                End Get
                Set
                    ' Assigning a Date boxes it as DateTime. DataRow then checks the value against
                    ' the column's DataType, so a column of another type would reject the write
                    ' with an exception raised here.
                    Me(Me.tableEventSignUps.InvoiceLineItem_DateChangedColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' A String read of a DBNull cell throws StrongTypingException. A cell holding an empty
            ''' string returns "" and does not throw, so callers treating "" as "no value" must
            ''' check both cases.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property InvoiceLineItem_ChangedBy() As String
                Get
                    Try 
                        ' For a String cell, CType returns the same string. With Option Strict
                        ' Off, a numeric cell would instead be converted to its text form.
                        Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_ChangedByColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_ChangedBy' in table 'EventSignUps' is DBNull"& _ 
                                ".", e)
                    End Try
                End Get
                Set
                    ' A Nothing String passed to this setter is not stored as DBNull. What the
                    ' cell ends up holding is decided by DataRow, not by this accessor.
                    Me(Me.tableEventSignUps.InvoiceLineItem_ChangedByColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' An Integer getter has no neutral value for DBNull, so reading an empty cell throws
            ''' StrongTypingException instead of returning 0.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property InvoiceLineItem_SoldBy() As Integer
                Get
                    Try 
                        ' Runtime conversion to Integer rounds a fractional cell rather than
                        ' truncating it. For example, a cell holding 2.5 becomes 2 and 3.5 becomes
                        ' 4, because halves round to the even integer.
                        Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_SoldByColumn),Integer)
                    Catch e As Global.System.InvalidCastException
                        ' The trailing & "" adds nothing. The message is the same as the
                        ' single-literal form.
                        Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_SoldBy' in table 'EventSignUps' is DBNull."& _ 
                                "", e)
                    End Try
                End Get
                Set
                    ' The Integer is boxed and checked against the column type when stored. The
                    ' write fires the same change events as any other column.
                    Me(Me.tableEventSignUps.InvoiceLineItem_SoldByColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Reading an unset date throws, so code that checks whether a date has been applied
            ''' must test the cell for DBNull rather than compare the result with a default Date.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property InvoiceLineItem_ApplyDate() As Date
                Get
                    Try 
                        ' CType to Date keeps both the date and the time stored in the cell.
                        ' Nothing here strips the time component.
                        Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_ApplyDateColumn),Date)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_ApplyDate' in table 'EventSignUps' is DBNul"& _ 
                                "l.", e)
                    End Try
                End Get
                Set
                    ' The stored value keeps the Kind of the Date it was given. How that Kind is
                    ' handled later depends on the column's DateTimeMode, not on this setter.
                    Me(Me.tableEventSignUps.InvoiceLineItem_ApplyDateColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Start and end are separate columns with independent getters. Nothing here checks
            ''' that the start comes before the end, so a row can hold a start later than its end.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property InvoiceLineItem_ServicePeriod_StartPeriod() As Date
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_ServicePeriod_StartPeriodColumn),Date)
                    Catch e As Global.System.InvalidCastException
                        ' The column name is long enough that the literal is split inside the
                        ' table name. The joined text still reads 'EventSignUps'.
                        Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_ServicePeriod_StartPeriod' in table 'EventS"& _ 
                                "ignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' Writing only the start leaves the end cell as it was, including DBNull, so
                    ' later reads of the end can still throw.
                    Me(Me.tableEventSignUps.InvoiceLineItem_ServicePeriod_StartPeriodColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Like the start period, an empty end period cannot be read. Callers that work out a
            ''' length, such as end minus start, must handle DBNull for both cells before
            ''' subtracting.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property InvoiceLineItem_ServicePeriod_EndPeriod() As Date
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_ServicePeriod_EndPeriodColumn),Date)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_ServicePeriod_EndPeriod' in table 'EventSign"& _ 
                                "Ups' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' Setting this does not recompute or validate any other column. Each column is
                    ' written on its own.
                    Me(Me.tableEventSignUps.InvoiceLineItem_ServicePeriod_EndPeriodColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' A Double getter throws on DBNull instead of returning 0.0, so an empty commission
            ''' percent and a 0 percent stay distinguishable to callers.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property InvoiceLineItem_CommissionPercent() As Double
                Get
                    Try 
                        ' The cell value is returned as stored, with no scaling. A cell holding
                        ' 12.5 returns 12.5, not 0.125.
                        Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_CommissionPercentColumn),Double)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_CommissionPercent' in table 'EventSignUps' i"& _ 
                                "s DBNull.", e)
                    End Try
                End Get
                Set
                    ' The setter does not derive the commission amount from the percent. Changing
                    ' one column leaves the other as it was.
                    Me(Me.tableEventSignUps.InvoiceLineItem_CommissionPercentColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Double arithmetic on amounts carries binary rounding. For example, 0.1 + 0.2 yields
            ''' 0.30000000000000004, so comparisons against currency values may need rounding first.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property InvoiceLineItem_CommissionAmount() As Double
                Get
                    Try 
                        ' With Option Strict Off, a Decimal cell would be widened to Double here,
                        ' and that can lose precision for values with many significant digits.
                        Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_CommissionAmountColumn),Double)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_CommissionAmount' in table 'EventSignUps' is"& _ 
                                " DBNull.", e)
                    End Try
                End Get
                Set
                    ' DataRow stores the boxed Double only if the column's DataType accepts it.
                    ' Otherwise the write throws an exception here.
                    Me(Me.tableEventSignUps.InvoiceLineItem_CommissionAmountColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Integer key-like columns in this row also throw StrongTypingException when empty. A
            ''' missing link cannot be read as 0 here; it must be tested for DBNull first.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property InvoiceLineItem_EventSignUpID() As Integer
                Get
                    Try 
                        ' The value is only read from the row. No related row is looked up through
                        ' this identifier.
                        Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_EventSignUpIDColumn),Integer)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_EventSignUpID' in table 'EventSignUps' is DBN"& _ 
                                "ull.", e)
                    End Try
                End Get
                Set
                    ' Writing an identifier does not check that a matching record exists anywhere.
                    ' Any such rule lives outside this row class.
                    Me(Me.tableEventSignUps.InvoiceLineItem_EventSignUpIDColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Same Integer pattern: 0 is a real value and is not used for missing data, because
            ''' DBNull throws before any value is returned.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property InvoiceLineItem_BillingID() As Integer
                Get
                    Try 
                        ' A numeric string cell such as "42" would convert to 42 under Option
                        ' Strict Off, and a non-numeric string would throw StrongTypingException
                        ' like DBNull does.
                        Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_BillingIDColumn),Integer)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_BillingID' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' Each setter writes one cell, so setting several columns produces separate
                    ' change events, one per assignment.
                    Me(Me.tableEventSignUps.InvoiceLineItem_BillingIDColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Reading this identifier throws on DBNull like the others, so rows without a pledge
            ''' must be filtered or tested before the read.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property InvoiceLineItem_PledgeID() As Integer
                Get
                    Try 
                        ' The cast also traps non-numeric content. Any InvalidCastException here
                        ' is reported as DBNull, even when the real cause is a bad value.
                        Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_PledgeIDColumn),Integer)
                    Catch e As Global.System.InvalidCastException
                        ' The concatenation adds an empty literal, so the message is the same as
                        ' the one-line form.
                        Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_PledgeID' in table 'EventSignUps' is DBNull."& _ 
                                "", e)
                    End Try
                End Get
                Set
                    ' Setting the identifier does not touch any other column in this row.
                    Me(Me.tableEventSignUps.InvoiceLineItem_PledgeIDColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' The payment amount is read on its own. The getter does not check it against the
            ''' invoice's paid total or the adjusted amounts.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property PaymentAmount() As Double
                Get
                    Try 
                        ' A negative Double is returned unchanged. Nothing in this getter limits
                        ' the sign or range.
                        Return CType(Me(Me.tableEventSignUps.PaymentAmountColumn),Double)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'PaymentAmount' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' The Double is stored exactly as given, with no rounding to cents.
                    Me(Me.tableEventSignUps.PaymentAmountColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' An adjustment of 0 and an absent adjustment differ: the first returns 0.0, the
            ''' second throws StrongTypingException.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property LineItemAdjustmentAmount() As Double
                Get
                    Try 
                        ' The conversion follows the same Double path as the other amount columns.
                        Return CType(Me(Me.tableEventSignUps.LineItemAdjustmentAmountColumn),Double)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'LineItemAdjustmentAmount' in table 'EventSignUps' is DBNull."& _ 
                                "", e)
                    End Try
                End Get
                Set
                    ' Changing this column does not update any adjusted total stored in another
                    ' column of the row.
                    Me(Me.tableEventSignUps.LineItemAdjustmentAmountColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' A payment adjustment is read with the same DBNull rule. Summing it with other
            ''' amounts without a DBNull test can throw partway through the sum.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property PaymentAdjustmentAmount() As Double
                Get
                    Try 
                        ' The returned Double is the stored cell value, not a figure worked out
                        ' from other columns.
                        Return CType(Me(Me.tableEventSignUps.PaymentAdjustmentAmountColumn),Double)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'PaymentAdjustmentAmount' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' The setter validates only the type. A value larger than the payment it
                    ' adjusts is accepted.
                    Me(Me.tableEventSignUps.PaymentAdjustmentAmountColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' The adjusted amount is its own stored column. If the base amount and the adjustment
            ''' change, the getter still returns the stored value until someone writes a new one.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property AdjustedLineItemAmount() As Double
                Get
                    Try 
                        ' Reading the value does not recompute it from the line item and
                        ' adjustment amounts.
                        Return CType(Me(Me.tableEventSignUps.AdjustedLineItemAmountColumn),Double)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'AdjustedLineItemAmount' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' Keeping this column in step with its inputs is up to the caller, since the
                    ' setter only stores the value it is given.
                    Me(Me.tableEventSignUps.AdjustedLineItemAmountColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' The adjusted payment has the same stored-not-derived behaviour as the adjusted line
            ''' item amount.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property AdjustedPaymentAmount() As Double
                Get
                    Try 
                        ' If the cell was filled from an integer-typed source, the runtime
                        ' conversion still yields a Double. For example, 150 becomes 150.0.
                        Return CType(Me(Me.tableEventSignUps.AdjustedPaymentAmountColumn),Double)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'AdjustedPaymentAmount' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' The write goes through the same DataRow path, so a row that was Unchanged
                    ' becomes Modified.
                    Me(Me.tableEventSignUps.AdjustedPaymentAmountColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' The amount due is read as stored. A due figure of 0.0 means paid in full only if
            ''' whoever wrote it followed that convention, and an unset figure throws.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property AdjustedAmountDue() As Double
                Get
                    Try 
                        ' Negative results, such as an overpayment stored as a negative due, come
                        ' back unchanged.
                        Return CType(Me(Me.tableEventSignUps.AdjustedAmountDueColumn),Double)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'AdjustedAmountDue' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' No check ties this value to the payment or line item columns at write time.
                    Me(Me.tableEventSignUps.AdjustedAmountDueColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' The invoice columns are stored flat in this same row, so every sign-up row repeats
            ''' its invoice header. A DBNull invoice number throws like any other column.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property Invoice_InvoiceNum() As Integer
                Get
                    Try 
                        ' The invoice number converts like the other Integer columns. Values
                        ' beyond Integer range would raise an overflow exception, which this Catch
                        ' does not trap.
                        Return CType(Me(Me.tableEventSignUps.Invoice_InvoiceNumColumn),Integer)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_InvoiceNum' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' Changing the invoice number here edits only this row's copy. Other rows that
                    ' show the same invoice are not updated.
                    Me(Me.tableEventSignUps.Invoice_InvoiceNumColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' The invoice date is independent of the line item dates, and no ordering between them
            ''' is enforced.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property Invoice_InvoiceDate() As Date
                Get
                    Try 
                        ' The time part is kept, so comparing two invoice dates for the same day
                        ' needs their Date components rather than the full values.
                        Return CType(Me(Me.tableEventSignUps.Invoice_InvoiceDateColumn),Date)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_InvoiceDate' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' This stores the value without normalising the time zone or clearing the time
                    ' of day.
                    Me(Me.tableEventSignUps.Invoice_InvoiceDateColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' The invoice total paid is a separate column from the row's payment amount. Reading
            ''' one never consults the other.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property Invoice_AmountPaid() As Double
                Get
                    Try 
                        ' Same Double conversion. An empty cell throws rather than reading as
                        ' unpaid.
                        Return CType(Me(Me.tableEventSignUps.Invoice_AmountPaidColumn),Double)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_AmountPaid' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' Writing the paid total does not change any due or adjusted amount in the
                    ' row.
                    Me(Me.tableEventSignUps.Invoice_AmountPaidColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' The profile identifier is read like the other Integer keys. It throws on DBNull and
            ''' otherwise returns the stored value without a lookup.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property Invoice_ProfileID() As Integer
                Get
                    Try 
                        ' As with the other Integer columns, a fractional source value would be
                        ' rounded to the nearest even integer.
                        Return CType(Me(Me.tableEventSignUps.Invoice_ProfileIDColumn),Integer)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_ProfileID' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' Only this row's copy is changed.
                    Me(Me.tableEventSignUps.Invoice_ProfileIDColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' The bill-to name is a plain string column. An empty but non-null name returns ""
            ''' without throwing.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property Invoice_BillToName() As String
                Get
                    Try 
                        ' The string is returned as stored, with no trimming or case change.
                        Return CType(Me(Me.tableEventSignUps.Invoice_BillToNameColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_BillToName' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' Nothing limits the length here. Any MaxLength on the column is enforced by
                    ' DataColumn and throws on an overlong value.
                    Me(Me.tableEventSignUps.Invoice_BillToNameColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' The first address line follows the same String rule: DBNull throws, and an empty
            ''' string is returned as "".
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property Invoice_BillToAddress1() As String
                Get
                    Try 
                        ' The text is passed through unchanged.
                        Return CType(Me(Me.tableEventSignUps.Invoice_BillToAddress1Column),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_BillToAddress1' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' A single cell write, independent of the second address line.
                    Me(Me.tableEventSignUps.Invoice_BillToAddress1Column) = value
                End Set
            End Property
            
            ''' <summary>
            ''' An optional second address line is often left empty. Reading it on such rows throws
            ''' unless the cell is tested for DBNull first.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property Invoice_BillToAddress2() As String
                Get
                    Try 
                        ' The value is returned without joining or trimming.
                        Return CType(Me(Me.tableEventSignUps.Invoice_BillToAddress2Column),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_BillToAddress2' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' Writing the second line does not affect the first.
                    Me(Me.tableEventSignUps.Invoice_BillToAddress2Column) = value
                End Set
            End Property
            
            ''' <summary>
            ''' City, state and postal code are separate columns, each read with its own DBNull
            ''' check, so a partly filled address can throw on any one of them.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property Invoice_BillToCity() As String
                Get
                    Try 
                        ' The text comes back unchanged.
                        Return CType(Me(Me.tableEventSignUps.Invoice_BillToCityColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_BillToCity' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' A single cell write, with change events raised by DataRow.
                    Me(Me.tableEventSignUps.Invoice_BillToCityColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' The state is stored as free text. Nothing here checks its length or format.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property Invoice_BillToState() As String
                Get
                    Try 
                        ' The string is returned unchanged, with no case conversion.
                        Return CType(Me(Me.tableEventSignUps.Invoice_BillToStateColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_BillToState' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' Only the type is checked when this value is stored.
                    Me(Me.tableEventSignUps.Invoice_BillToStateColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' The postal code is held as a String, so leading zeros survive. For example, "02134"
            ''' reads back as "02134" rather than 2134.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property Invoice_BillToZip() As String
                Get
                    Try 
                        ' With a string column no numeric conversion happens, so the stored
                        ' characters come back exactly.
                        Return CType(Me(Me.tableEventSignUps.Invoice_BillToZipColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_BillToZip' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' No postal format check is applied.
                    Me(Me.tableEventSignUps.Invoice_BillToZipColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' The postal code extension is its own column and is often absent. Reading it on such
            ''' rows throws, so callers must test for DBNull before building a full postal code.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property Invoice_BillToZipExt() As String
                Get
                    Try 
                        ' The value is returned as stored.
                        Return CType(Me(Me.tableEventSignUps.Invoice_BillToZipExtColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_BillToZipExt' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' Writing the extension does not change the base postal code.
                    Me(Me.tableEventSignUps.Invoice_BillToZipExtColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' The ship-to columns mirror the bill-to ones. Nothing copies bill-to values into
            ''' empty ship-to cells, so an empty ship-to name throws when read.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property Invoice_ShipToName() As String
                Get
                    Try 
                        ' The text comes back unchanged.
                        Return CType(Me(Me.tableEventSignUps.Invoice_ShipToNameColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_ShipToName' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' A single cell write, independent of the bill-to name.
                    Me(Me.tableEventSignUps.Invoice_ShipToNameColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' The first ship-to address line follows the same String rule as its bill-to
            ''' counterpart.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property Invoice_ShipToAddress1() As String
                Get
                    Try 
                        ' The value is passed through.
                        Return CType(Me(Me.tableEventSignUps.Invoice_ShipToAddress1Column),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_ShipToAddress1' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' Only this row's cell changes.
                    Me(Me.tableEventSignUps.Invoice_ShipToAddress1Column) = value
                End Set
            End Property
            
            ''' <summary>
            ''' The second ship-to line can be empty like the bill-to one, so the DBNull test is
            ''' needed before reading.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property Invoice_ShipToAddress2() As String
                Get
                    Try 
                        ' The text is returned unchanged.
                        Return CType(Me(Me.tableEventSignUps.Invoice_ShipToAddress2Column),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_ShipToAddress2' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' A single cell write.
                    Me(Me.tableEventSignUps.Invoice_ShipToAddress2Column) = value
                End Set
            End Property
            
            ''' <summary>
            ''' The ship-to city is read independently of the other ship-to fields.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property Invoice_ShipToCity() As String
                Get
                    Try 
                        ' The value comes back unchanged.
                        Return CType(Me(Me.tableEventSignUps.Invoice_ShipToCityColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_ShipToCity' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' Only this row's cell is written.
                    Me(Me.tableEventSignUps.Invoice_ShipToCityColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' The ship-to state is the last typed accessor here. It follows the same rules: DBNull
            ''' throws StrongTypingException, and any stored text is returned as is.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property Invoice_ShipToState() As String
                Get
                    Try 
                        ' The string is returned without validation.
                        Return CType(Me(Me.tableEventSignUps.Invoice_ShipToStateColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_ShipToState' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' The value is stored through DataRow, which raises the column change events
                    ' and marks an Unchanged row as Modified.
                    Me(Me.tableEventSignUps.Invoice_ShipToStateColumn) = value
                End Set
            End Property
            
        End Class
        
    End Class
    
End Namespace
