' Exposes one row of the EventSignUps table as typed properties, each a thin wrapper over the
' DataRow indexer keyed by a DataColumn taken from the row's tableEventSignUps table. A getter
' reads the current value as Object and converts it with CType to String, Date, Double, Integer or
' Boolean. When that conversion raises InvalidCastException, as it does for DBNull.Value, the
' getter rethrows it as StrongTypingException naming the column and table, with the cast error
' kept as the inner exception. A setter writes straight back through the same indexer, so the
' DataRow's own type checks, change events and row-state tracking apply. The properties share no
' state beyond the row and its table, and each can be called on its own in any order.
Option Strict Off
Option Explicit On

Imports System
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
            ''' DebuggerNonUserCode makes the debugger step over this accessor when only user code
            ''' is debugged, so a failed read shows up at the caller's line. Keying the indexer by
            ''' the DataColumn object rather than by the name string skips a name lookup on each
            ''' call. It also requires the column to belong to this row's table; a column from
            ''' another table makes the indexer throw ArgumentException.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property Invoice_ShipToZip() As String
                Get
                    ' Only InvalidCastException is caught. Other errors raised by the indexer pass
                    ' through unchanged, such as DeletedRowInaccessibleException when the row has
                    ' been deleted.
                    Try 
                        ' Under Option Strict Off this CType is a runtime conversion of the boxed
                        ' value. A String comes back as is, while DBNull.Value has no conversion
                        ' to String and throws InvalidCastException, which the Catch below turns
                        ' into the typed error.
                        Return CType(Me(Me.tableEventSignUps.Invoice_ShipToZipColumn),String)
                    Catch e As Global.System.InvalidCastException
                        ' Wrapping keeps the original cast error as InnerException, so the message
                        ' names the column while the failed conversion can still be inspected.
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_ShipToZip' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' Assigning through the indexer lets the DataRow check the value against the
                    ' column and raise ColumnChanging and ColumnChanged. Outside
                    ' BeginEdit/EndEdit, an Unchanged row becomes Modified at once.
                    Me(Me.tableEventSignUps.Invoice_ShipToZipColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Works like Invoice_ShipToZip. For example, if the row holds DBNull.Value here,
            ''' reading the property throws StrongTypingException with the text "The value for
            ''' column 'Invoice_ShipToZipExt' in table 'EventSignUps' is DBNull."
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property Invoice_ShipToZipExt() As String
                Get
                    Try 
                        ' A stored String is returned without copying or trimming. An empty string
                        ' is a real value and reads back as empty, unlike DBNull, which throws.
                        Return CType(Me(Me.tableEventSignUps.Invoice_ShipToZipExtColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_ShipToZipExt' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.Invoice_ShipToZipExtColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' String column accessor. Reading fails only through the Catch path or through
            ''' exceptions the indexer raises itself; writing hands the value to the DataRow
            ''' unchanged.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property Invoice_Attention() As String
                Get
                    Try 
                        ' The conversion succeeds for any stored String. The value read is the
                        ' row's current version, so a change made through the setter is visible
                        ' here right away, even before AcceptChanges.
                        Return CType(Me(Me.tableEventSignUps.Invoice_AttentionColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_Attention' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.Invoice_AttentionColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Date is a value type, so the getter cannot return Nothing for a missing value;
            ''' DBNull is reported only through the StrongTypingException thrown below.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property Invoice_DateDue() As Date
                Get
                    Try 
                        ' A boxed Date unboxes directly here. DBNull.Value fails the conversion
                        ' and lands in the Catch.
                        Return CType(Me(Me.tableEventSignUps.Invoice_DateDueColumn),Date)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_DateDue' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' A Date argument can never carry DBNull, so clearing this column back to
                    ' DBNull has to go through the DataRow indexer rather than this property.
                    Me(Me.tableEventSignUps.Invoice_DateDueColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' String column accessor. The Catch message repeats the column and table name, so a
            ''' caller can tell which of the row's many properties failed without a stack trace.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property Invoice_Terms() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.Invoice_TermsColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_Terms' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' Writing a new value also raises the DataTable's column-change events, so any
                    ' handler attached to the table runs as part of this assignment.
                    Me(Me.tableEventSignUps.Invoice_TermsColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' String column accessor, built the same way as the other String properties of this
            ''' row.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property Invoice_PO() As String
                Get
                    Try 
                        ' Returns the current value. A row that is in the middle of BeginEdit
                        ' returns the proposed value once a setter has changed it.
                        Return CType(Me(Me.tableEventSignUps.Invoice_POColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_PO' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.Invoice_POColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' String column accessor. A caller that may meet missing data can check the row's
            ''' IsNull for this column before reading, to avoid the exception.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property Invoice_Rep() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.Invoice_RepColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_Rep' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.Invoice_RepColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' String column accessor. The getter and setter act only on this one column, so
            ''' reading or writing one property never touches another column's value.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property Invoice_ShipVia() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.Invoice_ShipViaColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_ShipVia' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.Invoice_ShipViaColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' String column accessor. This property and Invoice_DiscountAmount below are separate
            ''' columns with separate null states, so one can hold a value while the other is
            ''' DBNull.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property Invoice_DiscountType() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.Invoice_DiscountTypeColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_DiscountType' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.Invoice_DiscountTypeColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Double column accessor. For example, a stored 12.5 reads back as 12.5, while
            ''' DBNull.Value throws StrongTypingException, never 0, so a missing amount is never
            ''' silently treated as zero.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property Invoice_DiscountAmount() As Double
                Get
                    Try 
                        ' A boxed Double unboxes here. Under Option Strict Off, other numeric or
                        ' numeric-string values would be converted at run time instead of
                        ' rejected, while DBNull still throws.
                        Return CType(Me(Me.tableEventSignUps.Invoice_DiscountAmountColumn),Double)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_DiscountAmount' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' The Double is boxed into the row as given. Any value the column does not
                    ' accept raises from the DataRow, not from this setter.
                    Me(Me.tableEventSignUps.Invoice_DiscountAmountColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' String column accessor. Its DBNull behaviour matches every other getter in this row:
            ''' convert, or throw StrongTypingException naming 'Invoice_TaxType'.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property Invoice_TaxType() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.Invoice_TaxTypeColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_TaxType' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.Invoice_TaxTypeColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Double column accessor. A missing tax amount reads as an exception rather than 0.0,
            ''' so code that sums amounts across rows must check for DBNull first or catch the
            ''' error.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property Invoice_TaxAmount() As Double
                Get
                    Try 
                        ' Same Double conversion as Invoice_DiscountAmount; only the column object
                        ' and the message differ.
                        Return CType(Me(Me.tableEventSignUps.Invoice_TaxAmountColumn),Double)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_TaxAmount' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.Invoice_TaxAmountColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Double column accessor. The getter does no rounding, so the value read is exactly
            ''' the stored Double, for example 7.35 stays 7.35.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property Invoice_ShippingCost() As Double
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.Invoice_ShippingCostColumn),Double)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_ShippingCost' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.Invoice_ShippingCostColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Double column accessor. The getter reads only this column and derives nothing from
            ''' the other amount columns of the row; any total is whatever was last stored here.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property Invoice_TotalCost() As Double
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.Invoice_TotalCostColumn),Double)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_TotalCost' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' Storing a total here does not recompute or check the other amount columns;
                    ' keeping them consistent is up to the caller.
                    Me(Me.tableEventSignUps.Invoice_TotalCostColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' String column accessor, built the same way as the other String properties of this
            ''' row.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property Invoice_ReferenceNum() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.Invoice_ReferenceNumColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_ReferenceNum' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.Invoice_ReferenceNumColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' String column accessor. Long text is returned whole; the getter places no length
            ''' limit of its own, and any limit comes from the column on write.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property Invoice_Memo() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.Invoice_MemoColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_Memo' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.Invoice_MemoColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' String column accessor, built the same way as Invoice_Memo above, with its own
            ''' column and message.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property Invoice_CustComments() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.Invoice_CustCommentsColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_CustComments' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.Invoice_CustCommentsColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Date column accessor. Like the other Date properties, it cannot express DBNull
            ''' through its return type and throws StrongTypingException instead.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property Invoice_DateCreated() As Date
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.Invoice_DateCreatedColumn),Date)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_DateCreated' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.Invoice_DateCreatedColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Date column accessor. Setting it does not update Invoice_DateCreated or any other
            ''' column; each date column is written only through its own setter.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property Invoice_DateChanged() As Date
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.Invoice_DateChangedColumn),Date)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_DateChanged' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' Writing a Date value can fire the column-change events before the new value
                    ' is stored, so a handler that cancels by throwing leaves the old value in
                    ' place.
                    Me(Me.tableEventSignUps.Invoice_DateChangedColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' String column accessor, built the same way as the other String properties of this
            ''' row.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property Invoice_ChangedBy() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.Invoice_ChangedByColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_ChangedBy' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.Invoice_ChangedByColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Boolean column accessor. A DBNull value is neither True nor False here: the getter
            ''' throws, so code testing this flag on rows without a value must check for DBNull
            ''' first.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property Invoice_Posted() As Boolean
                Get
                    Try 
                        ' A boxed Boolean unboxes directly. Under Option Strict Off, a numeric
                        ' value would convert with nonzero as True, while DBNull still throws.
                        Return CType(Me(Me.tableEventSignUps.Invoice_PostedColumn),Boolean)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_Posted' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' Assigning False stores a real False, which differs from DBNull; after this
                    ' setter runs, the getter no longer throws for this row.
                    Me(Me.tableEventSignUps.Invoice_PostedColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Date column accessor. It is independent of Invoice_Posted: the shown code does not
            ''' tie setting one to the other.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property Invoice_DatePosted() As Date
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.Invoice_DatePostedColumn),Date)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_DatePosted' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.Invoice_DatePostedColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' String column accessor, built the same way as the other String properties of this
            ''' row.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property Invoice_Batch_Creation() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.Invoice_Batch_CreationColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_Batch_Creation' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.Invoice_Batch_CreationColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' String column accessor. It maps to its own column, separate from
            ''' Invoice_Batch_Creation, with its own DBNull state.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property Invoice_Batch_Posting() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.Invoice_Batch_PostingColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_Batch_Posting' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.Invoice_Batch_PostingColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Boolean column accessor. It behaves like Invoice_Posted: True or False read back as
            ''' stored, and DBNull throws StrongTypingException.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property Invoice_InvoiceSent() As Boolean
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.Invoice_InvoiceSentColumn),Boolean)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_InvoiceSent' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.Invoice_InvoiceSentColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Date column accessor. The getter reads the current version only; an earlier Original
            ''' version kept by the DataRow after edits is not reachable through this property.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property Invoice_DateSent() As Date
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.Invoice_DateSentColumn),Date)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_DateSent' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.Invoice_DateSentColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' String column accessor, built the same way as the other String properties of this
            ''' row.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property Invoice_SentBy() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.Invoice_SentByColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_SentBy' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.Invoice_SentByColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Integer column accessor. Under Option Strict Off, a stored value of another numeric
            ''' type would be converted at run time rather than rejected. DBNull still throws, never
            ''' 0.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property Invoice_CollectionRep() As Integer
                Get
                    Try 
                        ' A boxed Integer unboxes directly here. A conversion that fails for a
                        ' reason other than DBNull also ends in the Catch and is reported with the
                        ' same message.
                        Return CType(Me(Me.tableEventSignUps.Invoice_CollectionRepColumn),Integer)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'Invoice_CollectionRep' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.Invoice_CollectionRepColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Integer column accessor. Like every property here, it reads one column of this
            ''' single row and does not look up any other row or table.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property InvoiceLineItem_RevenueItems_ItemNum() As Integer
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_ItemNumColumn),Integer)
                    Catch e As Global.System.InvalidCastException
                        ' The two literals joined with & form one message, so the split in the
                        ' middle of a word does not appear in the text the caller sees.
                        Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_RevenueItems_ItemNum' in table 'EventSignUps' i"& _ 
                                "s DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_ItemNumColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' String column accessor, built the same way as the other String properties of this
            ''' row.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property InvoiceLineItem_RevenueItems_ItemName() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_ItemNameColumn),String)
                    Catch e As Global.System.InvalidCastException
                        ' As with the other long messages, the message is split over two source
                        ' lines only; the exception text is one continuous sentence naming the
                        ' column and table.
                        Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_RevenueItems_ItemName' in table 'EventSignUps' "& _ 
                                "is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_ItemNameColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' String column accessor. Its getter and setter pair behaves like every String
            ''' property above: convert on read, pass the value through on write.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property InvoiceLineItem_RevenueItems_Descr() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_DescrColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_RevenueItems_Descr' in table 'EventSignUps' is "& _ 
                                "DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_DescrColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Double column accessor. For example, a stored 19.99 reads back as 19.99; a DBNull
            ''' value throws StrongTypingException instead of returning 0.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property InvoiceLineItem_RevenueItems_UnitPrice() As Double
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_UnitPriceColumn),Double)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_RevenueItems_UnitPrice' in table 'EventSignUps' "& _ 
                                "is DBNull.", e)
                    End Try
                End Get
                Set
                    ' The setter does not compare this value with
                    ' InvoiceLineItem_RevenueItems_BasePrice or
                    ' InvoiceLineItem_RevenueItems_FlatFee; each column is written independently.
                    Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_UnitPriceColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Boolean column accessor. A missing value throws rather than reading as False, so
            ''' callers deciding anything from this flag must first know the column is set.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property InvoiceLineItem_RevenueItems_Taxable() As Boolean
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_TaxableColumn),Boolean)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_RevenueItems_Taxable' in table 'EventSignUps' is"& _ 
                                " DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_TaxableColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Double column accessor, separate from InvoiceLineItem_RevenueItems_UnitPrice. The
            ''' getter returns whatever is stored and does not fall back to the other price when
            ''' this one is DBNull.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property InvoiceLineItem_RevenueItems_BasePrice() As Double
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_BasePriceColumn),Double)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_RevenueItems_BasePrice' in table 'EventSignUps' i"& _ 
                                "s DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_BasePriceColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Double column accessor. Like the other amount properties, a stored 0.0 reads as 0.0,
            ''' while DBNull throws StrongTypingException, so a zero amount and a missing one stay
            ''' distinct.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property InvoiceLineItem_RevenueItems_FlatFee() As Double
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_FlatFeeColumn),Double)
                    Catch e As Global.System.InvalidCastException
                        ' The joined literals form one message naming
                        ' 'InvoiceLineItem_RevenueItems_FlatFee' and 'EventSignUps', and the cast
                        ' error travels with it as the inner exception.
                        Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_RevenueItems_FlatFee' in table 'EventSignUps' is "& _ 
                                "DBNull.", e)
                    End Try
                End Get
                Set
                    ' The value is boxed and stored as given; once set, the getter returns it
                    ' until the row is changed again, rejected, or the column is reset to DBNull
                    ' through the indexer.
                    Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_FlatFeeColumn) = value
                End Set
            End Property
            
        End Class
        
    End Class
    
End Namespace
