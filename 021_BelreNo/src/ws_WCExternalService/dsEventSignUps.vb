' Gives typed access to one row of an EventSignUps table held in a DataSet. The row carries a
' member's mailing and billing address, membership and activity details, listing categories and
' notes, followed by an event's identity, schedule, contact details and address. Each property
' getter reads its column through the DataRow indexer and converts the boxed Object to the
' declared type. If the conversion fails with InvalidCastException, the getter throws
' StrongTypingException instead. Each setter writes straight back through the same indexer. The
' row's own values are the only shared state, and calls may come in any order, but a getter on a
' DBNull column always throws, so callers reading optional fields must test the column first.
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
            ''' Every property in this row follows one pattern. The getter indexes the row with the
            ''' DataColumn object taken from tableEventSignUps, converts the result and returns it,
            ''' and the setter stores through the same indexer. Indexing by the column object needs
            ''' no name lookup and keeps working if the column is renamed, because the object
            ''' identifies the column, not its text. DebuggerNonUserCodeAttribute lets the debugger
            ''' step over these members when only user code is shown.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
            Public Property EventSignUps_Profile_View_ProfileAddress_MailingZip() As String
                Get
                    ' The Try covers only the read and the conversion. Exceptions raised by the
                    ' indexer itself, such as for a column that does not belong to this row's
                    ' table, are not InvalidCastException and pass through unchanged.
                    Try 
                        ' CType from Object runs Visual Basic's runtime conversion, not a bare
                        ' unbox. A stored String comes back as the same string. DBNull.Value
                        ' cannot convert to String and raises InvalidCastException, which is the
                        ' case the Catch below handles.
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_ProfileAddress_MailingZipColumn),String)
                    Catch e As Global.System.InvalidCastException
                        ' Only InvalidCastException is translated, and the new
                        ' StrongTypingException keeps it as InnerException. The message always
                        ' says DBNull even if the cast failed for another reason, so check
                        ' InnerException when the text does not fit. The column name in the
                        ' message is plain text and does not follow a rename of the column.
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_ProfileAddress_MailingZip' in tab"& _ 
                                "le 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' The setter has no Try: value goes to the DataRow indexer, which checks it
                    ' against the column's DataType and constraints and throws its own exceptions.
                    ' On an attached row the write fires ColumnChanging and ColumnChanged, and it
                    ' moves an Unchanged row to Modified. Inside BeginEdit the value is held as
                    ' the proposed version until EndEdit.
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_ProfileAddress_MailingZipColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Same read path as MailingZip, applied to the extension column. Worked example: if
            ''' the row holds the text 1234, the getter returns 1234. If the row holds DBNull.Value,
            ''' the caller gets StrongTypingException, never an empty string or Nothing.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
            Public Property EventSignUps_Profile_View_ProfileAddress_MailingZipExt() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_ProfileAddress_MailingZipExtColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_ProfileAddress_MailingZipExt' in "& _ 
                                "table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' The string goes into the column with no trimming, length or format check in
                    ' this code. Any limit such as the column's MaxLength is enforced by the
                    ' DataColumn, which throws from inside this assignment.
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_ProfileAddress_MailingZipExtColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' The billing columns repeat the mailing pattern column for column. Each getter fails
            ''' on its own, so for a row with a billing street but DBNull in the billing ZIP, this
            ''' getter succeeds and the ZIP getter throws.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
            Public Property EventSignUps_Profile_View_ProfileAddress_BillingAddress1() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_ProfileAddress_BillingAddress1Column),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_ProfileAddress_BillingAddress1' i"& _ 
                                "n table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_ProfileAddress_BillingAddress1Column) = value
                End Set
            End Property
            
            ''' <summary>
            ''' The second address line is read exactly like the first. A caller showing optional
            ''' parts must test the matching column of tableEventSignUps with the row's IsNull
            ''' before calling this getter, because the getter offers no default value.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
            Public Property EventSignUps_Profile_View_ProfileAddress_BillingAddress2() As String
                Get
                    Try 
                        ' A stored empty string is a valid value and is returned as is. Only
                        ' DBNull leads to the exception, so an empty line and a missing one stay
                        ' distinguishable to the caller.
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_ProfileAddress_BillingAddress2Column),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_ProfileAddress_BillingAddress2' i"& _ 
                                "n table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_ProfileAddress_BillingAddress2Column) = value
                End Set
            End Property
            
            ''' <summary>
            ''' City, state and ZIP are separate columns, and no combined address is built here. A
            ''' caller that needs a full billing line reads each part through its own getter and
            ''' joins them itself.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
            Public Property EventSignUps_Profile_View_ProfileAddress_BillingCity() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_ProfileAddress_BillingCityColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_ProfileAddress_BillingCity' in ta"& _ 
                                "ble 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_ProfileAddress_BillingCityColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' The state is returned as stored, with no case change, trimming or validation in this
            ''' code, and the setter stores whatever text it is given.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
            Public Property EventSignUps_Profile_View_ProfileAddress_BillingState() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_ProfileAddress_BillingStateColumn),String)
                    Catch e As Global.System.InvalidCastException
                        ' The message names this one column, which tells a caller which of several
                        ' address fields stopped a read when several are read in sequence.
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_ProfileAddress_BillingState' in t"& _ 
                                "able 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_ProfileAddress_BillingStateColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Declared As String, so a value such as 0123 keeps its leading zero and reads back as
            ''' 0123. An Integer property would have turned it into 123.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
            Public Property EventSignUps_Profile_View_ProfileAddress_BillingZip() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_ProfileAddress_BillingZipColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_ProfileAddress_BillingZip' in tab"& _ 
                                "le 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' Writing BillingZip never touches BillingZipExt. The two are independent
                    ' columns, so a caller changing a full ZIP with extension must assign both
                    ' properties.
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_ProfileAddress_BillingZipColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
            Public Property EventSignUps_Profile_View_ProfileAddress_BillingZipExt() As String
                Get
                    Try 
                        ' When BillingZip holds a value and this column holds DBNull, this getter
                        ' throws. Read the extension only after confirming it is present.
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_ProfileAddress_BillingZipExtColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_ProfileAddress_BillingZipExt' in "& _ 
                                "table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_ProfileAddress_BillingZipExtColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' This is the first Date column. The getter converts the boxed value with CType to
            ''' Date, and DBNull again ends as StrongTypingException. Date is a value type in Visual
            ''' Basic, so this setter can never write DBNull: assigning Nothing stores Date.MinValue
            ''' instead.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
            Public Property EventSignUps_Profile_View_Member_MemberSince() As Date
                Get
                    Try 
                        ' CType to Date takes a boxed DateTime directly, and any time of day kept
                        ' in the value is returned with it. Nothing here truncates the value to
                        ' its date part.
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Member_MemberSinceColumn),Date)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Member_MemberSince' in table 'Eve"& _ 
                                "ntSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' Worked example: after row.EventSignUps_Profile_View_Member_MemberSince =
                    ' Nothing, the column holds Date.MinValue, not an empty value. Later reads
                    ' return that value without an exception, so it can no longer be told apart by
                    ' a DBNull test.
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_Member_MemberSinceColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' The value is free text returned exactly as stored. Nothing in this property maps it
            ''' to or checks it against a fixed set of values.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
            Public Property EventSignUps_Profile_View_Member_MemberSource() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Member_MemberSourceColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Member_MemberSource' in table 'Ev"& _ 
                                "entSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_Member_MemberSourceColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' The activity type and the activity date are independent columns that this code does
            ''' not keep in step. A row may hold a type while the date column is DBNull, in which
            ''' case only the date getter throws.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
            Public Property EventSignUps_Profile_View_MemberActivity_LastActivityType() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_MemberActivity_LastActivityTypeColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_MemberActivity_LastActivityType'"& _ 
                                " in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_MemberActivity_LastActivityTypeColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
            Public Property EventSignUps_Profile_View_MemberActivity_LastActivityDate() As Date
                Get
                    Try 
                        ' A DBNull date fails here like the string columns do. The getter never
                        ' substitutes Date.MinValue or another default for a missing value.
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_MemberActivity_LastActivityDateColumn),Date)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_MemberActivity_LastActivityDate'"& _ 
                                " in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' The whole Date, including its time part, is handed to the row. This setter
                    ' does not round to whole days or compare the value with MemberSince.
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_MemberActivity_LastActivityDateColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Category, subcategory and description are three separate columns, and no
            ''' relationship among them is enforced here. A subcategory can be set or read while the
            ''' category column is DBNull.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
            Public Property EventSignUps_Profile_View_Listing_PrimaryListingCategory() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Listing_PrimaryListingCategoryColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Listing_PrimaryListingCategory' i"& _ 
                                "n table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_Listing_PrimaryListingCategoryColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
            Public Property EventSignUps_Profile_View_Listing_PrimaryListingSubCategory() As String
                Get
                    Try 
                        ' As in the other string getters, the conversion hands back the stored
                        ' reference as a String. A DBNull subcategory throws even when the
                        ' category beside it has a value.
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Listing_PrimaryListingSubCategoryColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Listing_PrimaryListingSubCategory"& _ 
                                "' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_Listing_PrimaryListingSubCategoryColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' The description is read whole into one String, with no truncation or line-break
            ''' handling in this getter.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
            Public Property EventSignUps_Profile_View_Listing_PrimaryListingDescr() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Listing_PrimaryListingDescrColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Listing_PrimaryListingDescr' in t"& _ 
                                "able 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_Listing_PrimaryListingDescrColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Notes follow the same rule as every other string column: an empty string is returned
            ''' normally, and only DBNull throws.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
            Public Property EventSignUps_Profile_View_ProfileNotes_Notes() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_ProfileNotes_NotesColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_ProfileNotes_Notes' in table 'Ev"& _ 
                                "entSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_ProfileNotes_NotesColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Integer getter: CType from Object to Integer uses runtime conversion, so a boxed
            ''' Integer unboxes directly and a boxed wider number is converted. A value beyond the
            ''' Integer range raises OverflowException. The Catch does not handle that, so it
            ''' reaches the caller unwrapped, while DBNull still becomes StrongTypingException.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
            Public Property EventList_EventId() As Integer
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.EventList_EventIdColumn),Integer)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_EventId' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' Integer is a value type, so assigning Nothing here stores 0, not DBNull.
                    ' After that, 0 cannot be told apart from a real stored zero.
                    Me(Me.tableEventSignUps.EventList_EventIdColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Start and end times are Strings, not Dates, so they come back exactly as stored.
            ''' They are never parsed here, and no ordering between EventTime and EndTime is
            ''' checked.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
            Public Property EventList_EventTime() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.EventList_EventTimeColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_EventTime' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventList_EventTimeColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
            Public Property EventList_EndTime() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.EventList_EndTimeColumn),String)
                    Catch e As Global.System.InvalidCastException
                        ' A DBNull end time throws here even when EventTime holds a value, because
                        ' each column is converted on its own.
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_EndTime' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventList_EndTimeColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' EventDate and EventEndDate are separate Date columns. No rule here requires the end
            ''' to fall on or after the start; each setter stores its own value unchecked.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
            Public Property EventList_EventDate() As Date
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.EventList_EventDateColumn),Date)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_EventDate' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventList_EventDateColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
            Public Property EventList_EventEndDate() As Date
                Get
                    Try 
                        ' Reading the end date of an event whose column is DBNull throws
                        ' StrongTypingException. The getter does not fall back to EventDate.
                        Return CType(Me(Me.tableEventSignUps.EventList_EventEndDateColumn),Date)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_EventEndDate' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventList_EventEndDateColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
            Public Property EventList_EventType() As String
                Get
                    Try 
                        ' The event type is returned as stored text, with no mapping to a fixed
                        ' set of values in this code.
                        Return CType(Me(Me.tableEventSignUps.EventList_EventTypeColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_EventType' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventList_EventTypeColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
            Public Property EventList_Descr() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.EventList_DescrColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_Descr' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventList_DescrColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' DateCreated and DateChanged are ordinary columns. Nothing in this row sets either
            ''' one automatically when other properties change, so any timestamping is the caller's
            ''' job.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
            Public Property EventList_DateCreated() As Date
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.EventList_DateCreatedColumn),Date)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_DateCreated' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' Assigning Nothing stores Date.MinValue here as in the other Date setters, so
                    ' a creation date cannot be cleared back to DBNull through this property.
                    Me(Me.tableEventSignUps.EventList_DateCreatedColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
            Public Property EventList_DateChanged() As Date
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.EventList_DateChangedColumn),Date)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_DateChanged' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventList_DateChangedColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Location, phone, email and website are strings with no format checks here. An email
            ''' without an @ sign or a phone number containing letters is stored and returned
            ''' unchanged.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
            Public Property EventList_Location() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.EventList_LocationColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_Location' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventList_LocationColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
            Public Property EventList_Phone() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.EventList_PhoneColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_Phone' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventList_PhoneColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
            Public Property EventList_Email() As String
                Get
                    Try 
                        ' The value is returned exactly as stored, with no trimming or case
                        ' change.
                        Return CType(Me(Me.tableEventSignUps.EventList_EmailColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_Email' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventList_EmailColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
            Public Property EventList_RelatedWebsite() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.EventList_RelatedWebsiteColumn),String)
                    Catch e As Global.System.InvalidCastException
                        ' The second literal is empty, so joining it with & leaves the message
                        ' text the same as for the other columns.
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_RelatedWebsite' in table 'EventSignUps' is DBNull."& _ 
                                "", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventList_RelatedWebsiteColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' The event name is read like every other string column. A DBNull name throws rather
            ''' than returning an empty title.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
            Public Property EventList_EventName() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.EventList_EventNameColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_EventName' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventList_EventNameColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' Worked example: a stored 50 returns 50. Nothing in this row compares sign-ups
            ''' against this number, and a DBNull value throws rather than returning 0, so callers
            ''' must test the column before reading a missing limit.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
            Public Property EventList_MaxAttendees() As Integer
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.EventList_MaxAttendeesColumn),Integer)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_MaxAttendees' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' The same value-type rule as EventList_EventId applies: Nothing becomes 0. A
                    ' limit written that way reads back as 0, not as missing.
                    Me(Me.tableEventSignUps.EventList_MaxAttendeesColumn) = value
                End Set
            End Property
            
            ''' <summary>
            ''' The event address columns follow the profile address pattern but are separate
            ''' columns, so writing them never touches the member's mailing or billing values.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
            Public Property EventList_Address1() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.EventList_Address1Column),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_Address1' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventList_Address1Column) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
            Public Property EventList_Address2() As String
                Get
                    Try 
                        ' The second event address line is read in the same way as the first. Test
                        ' it for DBNull before display, because the getter has no default.
                        Return CType(Me(Me.tableEventSignUps.EventList_Address2Column),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_Address2' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tableEventSignUps.EventList_Address2Column) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "15.0.0.0")>  _
            Public Property EventList_City() As String
                Get
                    Try 
                        Return CType(Me(Me.tableEventSignUps.EventList_CityColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventList_City' in table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set
                    ' Setting the city writes only this column; the other event address parts keep
                    ' whatever values they already hold.
                    Me(Me.tableEventSignUps.EventList_CityColumn) = value
                End Set
            End Property
            
        End Class
        
    End Class
    
End Namespace
