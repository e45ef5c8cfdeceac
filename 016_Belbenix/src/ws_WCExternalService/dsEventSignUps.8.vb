' Gives typed, per-column read and write access to a row of the EventSignUps table in the
' dsEventSignUps DataSet, one property per column. Each getter looks up its column object on the
' row's owning table (tableEventSignUps), reads the row through the DataRow indexer and casts the
' boxed value to the property's type. When the stored value is DBNull the cast fails, and the
' getter rethrows that failure as a StrongTypingException that names the column and table. Each
' setter writes through the same indexer, so the DataRow does the type checks, the change events
' and the version tracking. No property here caches anything; every read and write goes straight
' to the row's current data.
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
        ''' Reads and writes the InvoiceLineItem_RevenueItems_GLAccountNum column as a String.
        ''' DebuggerNonUserCode makes the debugger step over this accessor, and GeneratedCode marks
        ''' it as typed-dataset generator output, which is why every property below has the same
        ''' shape.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvoiceLineItem_RevenueItems_GLAccountNum() As String
            Get
                ' Only InvalidCastException is caught here, so other errors raised by the indexer
                ' reach the caller unchanged.
                Try 
                    ' The indexer returns Object, and CType converts it to String. A DBNull stored
                    ' in the column cannot become a String, so it raises InvalidCastException
                    ' rather than returning Nothing or an empty string.
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_GLAccountNumColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' The original InvalidCastException is kept as InnerException. The two
                    ' literals joined by & _ form one constant message: "The value for column
                    ' 'InvoiceLineItem_RevenueItems_GLAccountNum' in table 'EventSignUps' is
                    ' DBNull."
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_RevenueItems_GLAccountNum' in table 'EventSignUps' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                ' Assigning through the DataRow indexer converts the value to the column's
                ' DataType, raises ColumnChanging and ColumnChanged, and marks a previously
                ' unchanged row as Modified.
                Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_GLAccountNumColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String access to the InvoiceLineItem_RevenueItems_NormalBalance column. It follows the
        ''' same cast-or-StrongTypingException rule, so callers that may meet an empty database
        ''' value must check the column for DBNull before they read it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvoiceLineItem_RevenueItems_NormalBalance() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_NormalBalanceColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' The exception text names this column and the EventSignUps table, so a
                    ' failing read can be traced to the exact field even though all properties
                    ' share one pattern.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_RevenueItems_NormalBalance' in table 'EventSignUps' "& _ 
                            "is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_NormalBalanceColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean view of InvoiceLineItem_RevenueItems_DuesType. Because Boolean is a value type,
        ''' the setter can only store True or False. Putting DBNull back into the column takes a
        ''' direct indexer write with DBNull.Value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvoiceLineItem_RevenueItems_DuesType() As Boolean
            Get
                Try 
                    ' A DBNull here does not quietly read as False. The cast throws, so a missing
                    ' flag and a False flag stay distinguishable to callers.
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_DuesTypeColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_RevenueItems_DuesType' in table 'EventSignUps' is DB"& _
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_DuesTypeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Date view of InvoiceLineItem_RevenueItems_DateCreated. This is a different column object
        ''' from EventPrice_DateCreated further down, even though both end in DateCreated. The
        ''' prefix in the property name picks the column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvoiceLineItem_RevenueItems_DateCreated() As Date
            Get
                Try 
                    ' A DBNull date does not read as Date.MinValue. It throws
                    ' StrongTypingException instead.
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_DateCreatedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_RevenueItems_DateCreated' in table 'EventSignUps' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_DateCreatedColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Date view of InvoiceLineItem_RevenueItems_DateChanged, built like the DateCreated
        ''' property above with its own column object and message.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvoiceLineItem_RevenueItems_DateChanged() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_DateChangedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_RevenueItems_DateChanged' in table 'EventSignUps' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                ' The setter takes any Date, including Date.MinValue. It checks no range of its
                ' own, so only constraints on the DataColumn itself can reject a value.
                Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_DateChangedColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean view of InvoiceLineItem_RevenueItems_DeferredRevenue. On DBNull it throws rather
        ''' than returning False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvoiceLineItem_RevenueItems_DeferredRevenue() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_DeferredRevenueColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    ' Here the literal is split just before " is DBNull.", and the leading space
                    ' in the second part keeps the joined message well formed.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_RevenueItems_DeferredRevenue' in table 'EventSignUps'"& _ 
                            " is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_DeferredRevenueColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String view of InvoiceLineItem_RevenueItems_DebitAccount. Reading a DBNull throws, while
        ''' reading an empty string stored in the column returns that empty string normally.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvoiceLineItem_RevenueItems_DebitAccount() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_DebitAccountColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_RevenueItems_DebitAccount' in table 'EventSignUps' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                ' The value parameter is typed String, so assigning Nothing goes to the DataRow
                ' indexer as a null reference, and the indexer decides how the column stores it.
                Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_DebitAccountColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String view of InvoiceLineItem_RevenueItems_CreditAccount. It is independent of
        ''' DebitAccount above. Nothing in this row class keeps the two accounts consistent with
        ''' each other.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvoiceLineItem_RevenueItems_CreditAccount() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_CreditAccountColumn),String)
                Catch e As Global.System.InvalidCastException
                    ' Message for a DBNull CreditAccount value. The line break inside the literal
                    ' does not change the text the exception carries.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_RevenueItems_CreditAccount' in table 'EventSignUps' i"& _ 
                            "s DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_CreditAccountColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean view of InvoiceLineItem_RevenueItems_CashBasis, with the same rule that DBNull
        ''' throws instead of defaulting to False.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvoiceLineItem_RevenueItems_CashBasis() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_CashBasisColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_RevenueItems_CashBasis' in table 'EventSignUps' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_CashBasisColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Despite its name, InvoiceLineItem_RevenueItems_TaxType is exposed as a Boolean, so its
        ''' getter returns only True or False and throws on DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvoiceLineItem_RevenueItems_TaxType() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_TaxTypeColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_RevenueItems_TaxType' in table 'EventSignUps' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_TaxTypeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Double view of InvoiceLineItem_RevenueItems_TaxPercent. The getter returns the stored
        ''' number as is, with no scaling, so a stored 7.5 reads back as 7.5. DBNull throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvoiceLineItem_RevenueItems_TaxPercent() As Double
            Get
                Try 
                    ' CType from a boxed Object to Double goes through the Visual Basic runtime
                    ' conversion helper, which converts a boxed numeric stored in the column and
                    ' fails on DBNull.
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_TaxPercentColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_RevenueItems_TaxPercent' in table 'EventSignUps' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_TaxPercentColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Double view of InvoiceLineItem_RevenueItems_TaxFlatAmount. This row class applies no
        ''' rule that links it to TaxPercent. Each property reads only its own column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvoiceLineItem_RevenueItems_TaxFlatAmount() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_TaxFlatAmountColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_RevenueItems_TaxFlatAmount' in table 'EventSignUps' is "& _ 
                            "DBNull.", e)
                End Try
            End Get
            Set
                ' Writing a Double into the column goes through the row's normal change tracking,
                ' so the value is part of the row's proposed or current version until
                ' AcceptChanges or RejectChanges.
                Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_TaxFlatAmountColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean view of InvoiceLineItem_RevenueItems_Inactive. A DBNull does not count as active
        ''' or inactive; the getter throws StrongTypingException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvoiceLineItem_RevenueItems_Inactive() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_InactiveColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_RevenueItems_Inactive' in table 'EventSignUps' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_InactiveColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean view of InvoiceLineItem_RevenueItems_Pledge, with the same pattern as the other
        ''' flags.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvoiceLineItem_RevenueItems_Pledge() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_PledgeColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    ' The literal is split mid-word ("DBNu" & "ll."), but the concatenated
                    ' constant still reads "is DBNull.".
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvoiceLineItem_RevenueItems_Pledge' in table 'EventSignUps' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.InvoiceLineItem_RevenueItems_PledgeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer view of EventPrice_EventPriceID. This is the first of the EventPrice_ columns in
        ''' this row. Each has its own column object on tableEventSignUps, so none shares storage
        ''' with the InvoiceLineItem_RevenueItems_ columns above.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventPrice_EventPriceID() As Integer
            Get
                Try 
                    ' Unboxing to Integer succeeds only when the stored value converts to Int32,
                    ' and DBNull never does, which is what sends control to the Catch below.
                    Return CType(Me(Me.tableEventSignUps.EventPrice_EventPriceIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    ' The message fits on one literal here, but it follows the same format as the
                    ' split messages above.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_EventPriceID' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventPrice_EventPriceIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer view of EventPrice_EventID. This row class does not check it against any other
        ''' table. It returns whatever number the column holds, or throws on DBNull.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventPrice_EventID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventPrice_EventIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_EventID' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                ' The setter stores the Integer as given. Whether a change to this key-like column
                ' breaks a relation or unique constraint is decided by constraints defined on the
                ' table, not here.
                Me(Me.tableEventSignUps.EventPrice_EventIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Date view of EventPrice_DateCreated, separate from
        ''' InvoiceLineItem_RevenueItems_DateCreated. For example, setting this one leaves the other
        ''' unchanged, because each setter writes only its own column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventPrice_DateCreated() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventPrice_DateCreatedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_DateCreated' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventPrice_DateCreatedColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Date view of EventPrice_DateChanged. DBNull throws StrongTypingException with this
        ''' column's name in the message.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventPrice_DateChanged() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventPrice_DateChangedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_DateChanged' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventPrice_DateChangedColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer view of EventPrice_ItemNum. It is a different column from
        ''' EventPrice_RevenueItem_ItemNum below, and this class does not keep the two equal.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventPrice_ItemNum() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventPrice_ItemNumColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_ItemNum' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventPrice_ItemNumColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Double view of EventPrice_UnitPrice. For example, a stored 25.0 returns 25.0, while a
        ''' DBNull throws StrongTypingException("The value for column 'EventPrice_UnitPrice' in
        ''' table 'EventSignUps' is DBNull.") with the cast error as its inner exception.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventPrice_UnitPrice() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventPrice_UnitPriceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_UnitPrice' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventPrice_UnitPriceColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Double view of EventPrice_BasePrice. The getter computes nothing from UnitPrice or
        ''' FlatFee; it returns only this column's stored value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventPrice_BasePrice() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventPrice_BasePriceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_BasePrice' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventPrice_BasePriceColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Double view of EventPrice_FlatFee, using the same DBNull-throws rule.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventPrice_FlatFee() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventPrice_FlatFeeColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_FlatFee' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                ' No sign or range check is made here. A negative Double is stored unless a
                ' DataColumn constraint rejects it.
                Me(Me.tableEventSignUps.EventPrice_FlatFeeColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String view of EventPrice_Descr. It is distinct from EventPrice_RevenueItem_Descr
        ''' further down.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventPrice_Descr() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventPrice_DescrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_Descr' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventPrice_DescrColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer view of EventPrice_AttendeesForItem. A DBNull does not read as 0; it throws.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventPrice_AttendeesForItem() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventPrice_AttendeesForItemColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_AttendeesForItem' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventPrice_AttendeesForItemColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean view of EventPrice_Taxable. This row class does not connect it to the
        ''' InvoiceLineItem_RevenueItems_TaxType or tax amount columns.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventPrice_Taxable() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventPrice_TaxableColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_Taxable' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventPrice_TaxableColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean view of EventPrice_IsPublic. On DBNull it throws instead of defaulting either
        ''' way.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventPrice_IsPublic() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventPrice_IsPublicColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_IsPublic' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventPrice_IsPublicColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean view of EventPrice_IsSponsorShip, keeping the casing of its column name as is.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventPrice_IsSponsorShip() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventPrice_IsSponsorShipColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_IsSponsorShip' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventPrice_IsSponsorShipColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer view of EventPrice_MaxItemsAvail. The value is returned as stored. This class
        ''' does not compare it with any count of sign-ups.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventPrice_MaxItemsAvail() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventPrice_MaxItemsAvailColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_MaxItemsAvail' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventPrice_MaxItemsAvailColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Date view of EventPrice_InvoiceDateDue. A DBNull throws rather than reading as
        ''' Date.MinValue, so callers that allow an empty due date must check for DBNull first.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventPrice_InvoiceDateDue() As Date
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventPrice_InvoiceDateDueColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_InvoiceDateDue' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventPrice_InvoiceDateDueColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer view of EventPrice_RevenueItem_ItemNum. It is independent of EventPrice_ItemNum,
        ''' and each read goes to its own column.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventPrice_RevenueItem_ItemNum() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventPrice_RevenueItem_ItemNumColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_RevenueItem_ItemNum' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventPrice_RevenueItem_ItemNumColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String view of EventPrice_RevenueItem_ItemName. A DBNull value throws
        ''' StrongTypingException, so this getter never returns Nothing for a missing value.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventPrice_RevenueItem_ItemName() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventPrice_RevenueItem_ItemNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_RevenueItem_ItemName' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventPrice_RevenueItem_ItemNameColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' String view of EventPrice_RevenueItem_Descr, the second Descr-style column in this row,
        ''' bound to its own column object.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventPrice_RevenueItem_Descr() As String
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventPrice_RevenueItem_DescrColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_RevenueItem_Descr' in table 'EventSignUps' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableEventSignUps.EventPrice_RevenueItem_DescrColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Double view of EventPrice_RevenueItem_UnitPrice. It is separate from
        ''' EventPrice_UnitPrice, so the two can differ within one row.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EventPrice_RevenueItem_UnitPrice() As Double
            Get
                Try 
                    Return CType(Me(Me.tableEventSignUps.EventPrice_RevenueItem_UnitPriceColumn),Double)
                Catch e As Global.System.InvalidCastException
                    ' Joining an empty literal adds nothing, so the message is the single sentence
                    ' naming EventPrice_RevenueItem_UnitPrice and the EventSignUps table.
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EventPrice_RevenueItem_UnitPrice' in table 'EventSignUps' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                ' Like the other setters, this write goes through the DataRow indexer and takes
                ' part in the row's change tracking.
                Me(Me.tableEventSignUps.EventPrice_RevenueItem_UnitPriceColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
End Namespace
