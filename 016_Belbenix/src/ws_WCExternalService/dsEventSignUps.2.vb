' Defines the schema of one wide, typed DataTable of event sign-ups, nested as
' EventSignUpsDataTable inside the dsEventSignUps DataSet. InitClass creates 351 DataColumn
' objects, keeps each one in its own field and appends it to the base Columns collection, so the
' order of creation fixes each column's ordinal, from EventSignUps_EventSignUpID at 0 to
' EventTypes_IsPublic at 350. Once every column exists, it adds a primary-key UniqueConstraint on
' EventSignUps_EventSignUpID and makes that column auto-numbered, non-null and read-only. It then
' sets MaxLength on string columns and ReadOnly on each column from the EventSignUps_Profile_View_
' block onward. That leaves the sign-up's own fields as the only writable part of a row once it is
' in the table.
Namespace ws_WCExternalService
    
    Partial Public Class dsEventSignUps
        Inherits DataSet
        
        Partial Public Class EventSignUpsDataTable
            Inherits DataTable
            Implements System.Collections.IEnumerable
            
            ''' <summary>
            ''' InitClass must create and add the columns before it adds the constraint or sets
            ''' column properties. Constraints.Add refers to a column that has to belong to this
            ''' table already. Because each column is brand new when its properties are set, no
            ''' stored value can yet conflict with AllowDBNull, Unique or MaxLength, so none of
            ''' those assignments can fail on existing data. DebuggerNonUserCode makes the debugger
            ''' step over the method. GeneratedCode names the typed DataSet generator as the tool
            ''' that produced it.
            ''' </summary>
            <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Private Sub InitClass()
                ' Ordinal 0. The constructor arguments after the name give the value type
                ' (Integer). Nothing means there is no expression, so values are stored rather
                ' than calculated. MappingType.Element makes WriteXml emit the value as a child
                ' element named EventSignUps_EventSignUpID inside each row's element. The same
                ' four-argument pattern repeats for all 351 columns; only the name and type
                ' change. The key, auto-numbering and read-only rules for this column are applied
                ' only after the last column has been added.
                Me.columnEventSignUps_EventSignUpID = New DataColumn("EventSignUps_EventSignUpID", GetType(Integer), Nothing, System.Data.MappingType.Element)
                ' Add appends the column, so its ordinal equals the number of columns added before
                ' it. Inserting a new column anywhere but the end shifts the ordinal of every
                ' later column, which changes what ItemArray and positional indexers return. Names
                ' must be unique within the collection: a repeated name raises
                ' DuplicateNameException here and leaves the table only partly built.
                MyBase.Columns.Add(Me.columnEventSignUps_EventSignUpID)
                ' Ordinal 1. No uniqueness rule or relation is placed on this column, so many
                ' sign-ups can share a value. Two rows with EventSignUps_EventID 5 are both
                ' accepted, while two rows with the same EventSignUps_EventSignUpID are rejected
                ' by the key. Nothing in this method ties it to EventList_EventId or
                ' EventPrice_EventID either, so those values can disagree within one row without
                ' any error.
                Me.columnEventSignUps_EventID = New DataColumn("EventSignUps_EventID", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_EventID)
                ' Ordinal 2. Like the event id, this Integer column accepts DBNull and duplicates.
                ' When it is left unset, reading it back gives DBNull.Value rather than 0, and
                ' CInt on that value raises InvalidCastException, so test IsDBNull before
                ' converting.
                Me.columnEventSignUps_ProfileID = New DataColumn("EventSignUps_ProfileID", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_ProfileID)
                ' Ordinal 3, the first of the sign-up's text fields. A string column starts with
                ' MaxLength -1, which means no limit. The 254-character cap for this one is a
                ' separate assignment further down, so a new string column added here stays
                ' unbounded unless it also gets its own MaxLength line. With Element mapping, a
                ' DBNull value is left out of WriteXml output rather than written as an empty
                ' element.
                Me.columnEventSignUps_FName = New DataColumn("EventSignUps_FName", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_FName)
                Me.columnEventSignUps_LName = New DataColumn("EventSignUps_LName", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_LName)
                Me.columnEventSignUps_Phone = New DataColumn("EventSignUps_Phone", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Phone)
                ' Ordinal 6. Ext is text, not a number, so a value keeps any leading zeros or
                ' punctuation exactly as written. It shares the 50-character limit given to
                ' EventSignUps_Phone below.
                Me.columnEventSignUps_Ext = New DataColumn("EventSignUps_Ext", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Ext)
                ' Ordinal 7. The table stores Email as free text and applies no format check. The
                ' only rule on it is the 254-character MaxLength set later.
                Me.columnEventSignUps_Email = New DataColumn("EventSignUps_Email", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Email)
                Me.columnEventSignUps_Address1 = New DataColumn("EventSignUps_Address1", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Address1)
                Me.columnEventSignUps_Address2 = New DataColumn("EventSignUps_Address2", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Address2)
                Me.columnEventSignUps_City = New DataColumn("EventSignUps_City", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_City)
                Me.columnEventSignUps_State = New DataColumn("EventSignUps_State", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_State)
                ' Ordinal 12. Zip and ZipExt are strings, so a value such as "01234" keeps the
                ' leading zero that an Integer column would drop. Their limits differ: 50 for Zip
                ' and 10 for ZipExt. An eleven-character ZipExt is therefore rejected even though
                ' the same text fits in Zip.
                Me.columnEventSignUps_Zip = New DataColumn("EventSignUps_Zip", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Zip)
                Me.columnEventSignUps_ZipExt = New DataColumn("EventSignUps_ZipExt", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_ZipExt)
                ' Ordinal 14. Comments receives MaxLength 1073741823 below, which is 2^30 − 1.
                ' That limit lets far longer text through than the 254 characters allowed for the
                ' name and address fields around it.
                Me.columnEventSignUps_Comments = New DataColumn("EventSignUps_Comments", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Comments)
                ' Ordinal 15. GetType(Date) is System.DateTime, so the value carries a time of day
                ' as well as a date. DateTimeMode is not set and stays at its default,
                ' UnspecifiedLocal, which governs how the value is written to and read from XML.
                ' Once the table holds rows, that mode can only be switched between Unspecified
                ' and UnspecifiedLocal.
                Me.columnEventSignUps_DateCreated = New DataColumn("EventSignUps_DateCreated", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_DateCreated)
                Me.columnEventSignUps_DateChanged = New DataColumn("EventSignUps_DateChanged", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_DateChanged)
                ' Ordinal 17. ReminderType is plain text capped at 50 characters. The table does
                ' not restrict it to a fixed list, so any string within that length is stored.
                Me.columnEventSignUps_ReminderType = New DataColumn("EventSignUps_ReminderType", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_ReminderType)
                Me.columnEventSignUps_Prefix = New DataColumn("EventSignUps_Prefix", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Prefix)
                Me.columnEventSignUps_Suffix = New DataColumn("EventSignUps_Suffix", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Suffix)
                ' Ordinal 20. Attendees is an Integer with no range rule, so zero or negative
                ' counts are stored as given. Nothing here compares it with EventList_MaxAttendees
                ' or EventPrice_AttendeesForItem, so a row whose count exceeds either one is still
                ' accepted.
                Me.columnEventSignUps_Attendees = New DataColumn("EventSignUps_Attendees", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Attendees)
                ' Ordinal 21. OrgProfileID is a second profile id beside EventSignUps_ProfileID.
                ' Both are unconstrained Integer columns, and neither is linked to
                ' EventSignUps_Profile_View_Profile_ProfileId.
                Me.columnEventSignUps_OrgProfileID = New DataColumn("EventSignUps_OrgProfileID", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_OrgProfileID)
                ' Ordinal 22. The Boolean columns here allow DBNull, so each holds one of three
                ' states: True, False or DBNull. A row whose Paid was never set reads
                ' DBNull.Value, not False, and CBool on it raises InvalidCastException, so code
                ' that wants False as a default must test for DBNull first.
                Me.columnEventSignUps_Paid = New DataColumn("EventSignUps_Paid", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Paid)
                Me.columnEventSignUps_Attended = New DataColumn("EventSignUps_Attended", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Attended)
                Me.columnEventSignUps_Comp = New DataColumn("EventSignUps_Comp", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Comp)
                ' Ordinal 25. DoNotInvoice, like Paid, Attended and Comp before it, stays
                ' writable. None of the sign-up flag columns is made ReadOnly below.
                Me.columnEventSignUps_DoNotInvoice = New DataColumn("EventSignUps_DoNotInvoice", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_DoNotInvoice)
                ' Ordinal 26. EventPriceID belongs to the sign-up's own fields, while
                ' EventPrice_EventPriceID further on is a separate, read-only column. The table
                ' keeps both and enforces no match between them.
                Me.columnEventSignUps_EventPriceID = New DataColumn("EventSignUps_EventPriceID", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_EventPriceID)
                ' Ordinal 27. Amount is Double, as are the other money columns in this table; only
                ' EmployeesFT and EmployeesPT use Decimal. Reading it means converting the boxed
                ' value, for example CDbl(row("EventSignUps_Amount")). A value that cannot be
                ' converted to Double is rejected when it is assigned.
                Me.columnEventSignUps_Amount = New DataColumn("EventSignUps_Amount", GetType(Double), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Amount)
                ' Ordinal 28. Quantity is Double rather than Integer, so a fractional quantity
                ' such as 1.5 is stored as is. Nothing in this table multiplies it by Amount or
                ' checks the product against any invoice column.
                Me.columnEventSignUps_Quantity = New DataColumn("EventSignUps_Quantity", GetType(Double), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Quantity)
                ' Ordinal 29. OrgInd, OrgName and Title take ordinals 29, 30 and 31, between the
                ' pricing columns and the CC_ columns. OrgName is capped at 254 characters and
                ' Title at 50; OrgInd is a nullable Boolean.
                Me.columnEventSignUps_OrgInd = New DataColumn("EventSignUps_OrgInd", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_OrgInd)
                Me.columnEventSignUps_OrgName = New DataColumn("EventSignUps_OrgName", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_OrgName)
                Me.columnEventSignUps_Title = New DataColumn("EventSignUps_Title", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Title)
                ' Ordinal 32 starts ten CC_ columns that run to ordinal 41. They are ordinary
                ' writable string and Integer columns, and their MaxLength values are set with the
                ' other sign-up limits further down.
                Me.columnEventSignUps_CC_NameOnCard = New DataColumn("EventSignUps_CC_NameOnCard", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_CC_NameOnCard)
                Me.columnEventSignUps_CC_BillingAddress = New DataColumn("EventSignUps_CC_BillingAddress", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_CC_BillingAddress)
                Me.columnEventSignUps_CC_City = New DataColumn("EventSignUps_CC_City", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_CC_City)
                Me.columnEventSignUps_CC_State = New DataColumn("EventSignUps_CC_State", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_CC_State)
                Me.columnEventSignUps_CC_Zip = New DataColumn("EventSignUps_CC_Zip", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_CC_Zip)
                Me.columnEventSignUps_CC_CardNumber = New DataColumn("EventSignUps_CC_CardNumber", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_CC_CardNumber)
                Me.columnEventSignUps_CC_SecurityCode = New DataColumn("EventSignUps_CC_SecurityCode", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_CC_SecurityCode)
                ' Ordinal 39. The month and the year are separate Integer columns with no range
                ' check, so a month of 13 or a two-digit year is stored unchanged. This table
                ' rejects neither.
                Me.columnEventSignUps_CC_MonthExpire = New DataColumn("EventSignUps_CC_MonthExpire", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_CC_MonthExpire)
                Me.columnEventSignUps_CC_YearExpire = New DataColumn("EventSignUps_CC_YearExpire", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_CC_YearExpire)
                Me.columnEventSignUps_CC_TypeOfCard = New DataColumn("EventSignUps_CC_TypeOfCard", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_CC_TypeOfCard)
                ' Ordinal 42. PaymentOption and PaymentTypeID are both Integer values. The table
                ' attaches no lookup or meaning to them, and no rule ties them to the EventList_
                ' Accept flags.
                Me.columnEventSignUps_PaymentOption = New DataColumn("EventSignUps_PaymentOption", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_PaymentOption)
                Me.columnEventSignUps_PaymentTypeID = New DataColumn("EventSignUps_PaymentTypeID", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_PaymentTypeID)
                ' Ordinal 44. CheckNum and RefNo are strings capped at 50 characters, so values
                ' containing letters or leading zeros are kept intact.
                Me.columnEventSignUps_CheckNum = New DataColumn("EventSignUps_CheckNum", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_CheckNum)
                Me.columnEventSignUps_RefNo = New DataColumn("EventSignUps_RefNo", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_RefNo)
                ' Ordinal 46, the last of the sign-up's own columns. Every column created after
                ' this one is set ReadOnly further down, so this is the boundary between the
                ' writable part of a row and the data carried with it.
                Me.columnEventSignUps_SignUpDate = New DataColumn("EventSignUps_SignUpDate", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_SignUpDate)
                ' Ordinal 47 begins the EventSignUps_Profile_View_ block, which runs to ordinal
                ' 172 (126 columns). It holds 80 Profile_ columns, 26 MC_ columns, 12
                ' ProfileAddress_ columns, and then Member, MemberActivity, Listing and
                ' ProfileNotes columns. Each is made ReadOnly below: a detached row from NewRow
                ' can receive values for them, but once the row is in the table, assigning one
                ' raises ReadOnlyException.
                Me.columnEventSignUps_Profile_View_Profile_ProfileId = New DataColumn("EventSignUps_Profile_View_Profile_ProfileId", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_ProfileId)
                ' Ordinal 48. This OrgInd is a different column from EventSignUps_OrgInd at
                ' ordinal 29. Both are Boolean, but only the sign-up one stays writable, and no
                ' rule keeps the two equal.
                Me.columnEventSignUps_Profile_View_Profile_OrgInd = New DataColumn("EventSignUps_Profile_View_Profile_OrgInd", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_OrgInd)
                Me.columnEventSignUps_Profile_View_Profile_OrgName = New DataColumn("EventSignUps_Profile_View_Profile_OrgName", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_OrgName)
                ' FirstName and LastName here are separate from EventSignUps_FName and
                ' EventSignUps_LName. Their limits differ too: 100 here against 254 for the
                ' sign-up names. A 150-character name therefore fits the sign-up column but would
                ' be rejected in this one.
                Me.columnEventSignUps_Profile_View_Profile_FirstName = New DataColumn("EventSignUps_Profile_View_Profile_FirstName", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_FirstName)
                Me.columnEventSignUps_Profile_View_Profile_LastName = New DataColumn("EventSignUps_Profile_View_Profile_LastName", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_LastName)
                ' Mi, Prefix and Suffix in this block are all capped at 10 characters below.
                ' EventSignUps_Prefix and EventSignUps_Suffix allow 50, so a 12-character prefix
                ' fits the sign-up column but not this one.
                Me.columnEventSignUps_Profile_View_Profile_Mi = New DataColumn("EventSignUps_Profile_View_Profile_Mi", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Mi)
                Me.columnEventSignUps_Profile_View_Profile_Prefix = New DataColumn("EventSignUps_Profile_View_Profile_Prefix", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Prefix)
                Me.columnEventSignUps_Profile_View_Profile_Suffix = New DataColumn("EventSignUps_Profile_View_Profile_Suffix", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Suffix)
                Me.columnEventSignUps_Profile_View_Profile_Title = New DataColumn("EventSignUps_Profile_View_Profile_Title", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Title)
                Me.columnEventSignUps_Profile_View_Profile_Address1 = New DataColumn("EventSignUps_Profile_View_Profile_Address1", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Address1)
                Me.columnEventSignUps_Profile_View_Profile_Address2 = New DataColumn("EventSignUps_Profile_View_Profile_Address2", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Address2)
                Me.columnEventSignUps_Profile_View_Profile_City = New DataColumn("EventSignUps_Profile_View_Profile_City", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_City)
                Me.columnEventSignUps_Profile_View_Profile_State = New DataColumn("EventSignUps_Profile_View_Profile_State", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_State)
                Me.columnEventSignUps_Profile_View_Profile_Zip = New DataColumn("EventSignUps_Profile_View_Profile_Zip", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Zip)
                Me.columnEventSignUps_Profile_View_Profile_ZipExt = New DataColumn("EventSignUps_Profile_View_Profile_ZipExt", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_ZipExt)
                ' County (ordinal 62) and Country (ordinal 63) sit next to each other, and both
                ' are capped at 75 characters. Only their names tell them apart, so positional
                ' reads must use the exact ordinal.
                Me.columnEventSignUps_Profile_View_Profile_County = New DataColumn("EventSignUps_Profile_View_Profile_County", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_County)
                Me.columnEventSignUps_Profile_View_Profile_Country = New DataColumn("EventSignUps_Profile_View_Profile_Country", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Country)
                Me.columnEventSignUps_Profile_View_Profile_WorkPhone = New DataColumn("EventSignUps_Profile_View_Profile_WorkPhone", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_WorkPhone)
                ' PhoneDefault is text with a 20-character limit, unlike the 50-character
                ' WorkPhone, HomePhone and CellPhone around it. The table stores its value as
                ' given and does not check it against those columns.
                Me.columnEventSignUps_Profile_View_Profile_PhoneDefault = New DataColumn("EventSignUps_Profile_View_Profile_PhoneDefault", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_PhoneDefault)
                Me.columnEventSignUps_Profile_View_Profile_HomePhone = New DataColumn("EventSignUps_Profile_View_Profile_HomePhone", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_HomePhone)
                Me.columnEventSignUps_Profile_View_Profile_CellPhone = New DataColumn("EventSignUps_Profile_View_Profile_CellPhone", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_CellPhone)
                Me.columnEventSignUps_Profile_View_Profile_Ext = New DataColumn("EventSignUps_Profile_View_Profile_Ext", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Ext)
                Me.columnEventSignUps_Profile_View_Profile_Fax = New DataColumn("EventSignUps_Profile_View_Profile_Fax", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Fax)
                Me.columnEventSignUps_Profile_View_Profile_Email = New DataColumn("EventSignUps_Profile_View_Profile_Email", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Email)
                Me.columnEventSignUps_Profile_View_Profile_Website = New DataColumn("EventSignUps_Profile_View_Profile_Website", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Website)
                ' Member, Prospect, Employee and Vendor are four independent nullable Boolean
                ' columns. Any combination, including all True or all DBNull, can be stored.
                Me.columnEventSignUps_Profile_View_Profile_Member = New DataColumn("EventSignUps_Profile_View_Profile_Member", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Member)
                Me.columnEventSignUps_Profile_View_Profile_Prospect = New DataColumn("EventSignUps_Profile_View_Profile_Prospect", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Prospect)
                Me.columnEventSignUps_Profile_View_Profile_Employee = New DataColumn("EventSignUps_Profile_View_Profile_Employee", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Employee)
                Me.columnEventSignUps_Profile_View_Profile_Vendor = New DataColumn("EventSignUps_Profile_View_Profile_Vendor", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Vendor)
                ' ReportName and ASF are strings, each capped at 150 characters below. ReportName
                ' has an MC_ counterpart further on with the same limit; ASF appears only here.
                Me.columnEventSignUps_Profile_View_Profile_ReportName = New DataColumn("EventSignUps_Profile_View_Profile_ReportName", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_ReportName)
                Me.columnEventSignUps_Profile_View_Profile_ASF = New DataColumn("EventSignUps_Profile_View_Profile_ASF", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_ASF)
                ' EmployeesFT and EmployeesPT are the only Decimal columns in the table, so
                ' reading them calls for CDec or a Decimal cast. They get no MaxLength below,
                ' since that property only constrains text columns.
                Me.columnEventSignUps_Profile_View_Profile_EmployeesFT = New DataColumn("EventSignUps_Profile_View_Profile_EmployeesFT", GetType(Decimal), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_EmployeesFT)
                Me.columnEventSignUps_Profile_View_Profile_EmployeesPT = New DataColumn("EventSignUps_Profile_View_Profile_EmployeesPT", GetType(Decimal), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_EmployeesPT)
                ' NAICSCode and SicCode are stored as text capped at 20 characters. Codes
                ' therefore keep their exact characters, including any leading zeros.
                Me.columnEventSignUps_Profile_View_Profile_NAICSCode = New DataColumn("EventSignUps_Profile_View_Profile_NAICSCode", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_NAICSCode)
                Me.columnEventSignUps_Profile_View_Profile_SicCode = New DataColumn("EventSignUps_Profile_View_Profile_SicCode", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_SicCode)
                Me.columnEventSignUps_Profile_View_Profile_Referredby = New DataColumn("EventSignUps_Profile_View_Profile_Referredby", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Referredby)
                ' SalFormal, SalInformal, SalMailLabel, Sal4, Sal5 and Sal6 are six parallel
                ' string columns. Each is limited to 100 characters below.
                Me.columnEventSignUps_Profile_View_Profile_SalFormal = New DataColumn("EventSignUps_Profile_View_Profile_SalFormal", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_SalFormal)
                Me.columnEventSignUps_Profile_View_Profile_SalInformal = New DataColumn("EventSignUps_Profile_View_Profile_SalInformal", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_SalInformal)
                Me.columnEventSignUps_Profile_View_Profile_SalMailLabel = New DataColumn("EventSignUps_Profile_View_Profile_SalMailLabel", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_SalMailLabel)
                Me.columnEventSignUps_Profile_View_Profile_Sal4 = New DataColumn("EventSignUps_Profile_View_Profile_Sal4", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Sal4)
                Me.columnEventSignUps_Profile_View_Profile_Sal5 = New DataColumn("EventSignUps_Profile_View_Profile_Sal5", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Sal5)
                Me.columnEventSignUps_Profile_View_Profile_Sal6 = New DataColumn("EventSignUps_Profile_View_Profile_Sal6", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Sal6)
                Me.columnEventSignUps_Profile_View_Profile_Gender = New DataColumn("EventSignUps_Profile_View_Profile_Gender", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Gender)
                Me.columnEventSignUps_Profile_View_Profile_SSN = New DataColumn("EventSignUps_Profile_View_Profile_SSN", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_SSN)
                Me.columnEventSignUps_Profile_View_Profile_TaxID = New DataColumn("EventSignUps_Profile_View_Profile_TaxID", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_TaxID)
                ' BirthDate, DateCreated and DateChanged in this block are Date columns and, like
                ' the rest of the block, become ReadOnly. The profile DateCreated here is
                ' independent of EventSignUps_DateCreated at ordinal 15.
                Me.columnEventSignUps_Profile_View_Profile_BirthDate = New DataColumn("EventSignUps_Profile_View_Profile_BirthDate", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_BirthDate)
                Me.columnEventSignUps_Profile_View_Profile_DateCreated = New DataColumn("EventSignUps_Profile_View_Profile_DateCreated", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_DateCreated)
                Me.columnEventSignUps_Profile_View_Profile_DateChanged = New DataColumn("EventSignUps_Profile_View_Profile_DateChanged", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_DateChanged)
                ' UC1 through UC10 are ten string columns at ordinals 95 to 104. Each is capped at
                ' 20 characters below.
                Me.columnEventSignUps_Profile_View_Profile_UC1 = New DataColumn("EventSignUps_Profile_View_Profile_UC1", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_UC1)
                Me.columnEventSignUps_Profile_View_Profile_UC2 = New DataColumn("EventSignUps_Profile_View_Profile_UC2", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_UC2)
                Me.columnEventSignUps_Profile_View_Profile_UC3 = New DataColumn("EventSignUps_Profile_View_Profile_UC3", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_UC3)
                Me.columnEventSignUps_Profile_View_Profile_UC4 = New DataColumn("EventSignUps_Profile_View_Profile_UC4", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_UC4)
                Me.columnEventSignUps_Profile_View_Profile_UC5 = New DataColumn("EventSignUps_Profile_View_Profile_UC5", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_UC5)
                Me.columnEventSignUps_Profile_View_Profile_UC6 = New DataColumn("EventSignUps_Profile_View_Profile_UC6", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_UC6)
                Me.columnEventSignUps_Profile_View_Profile_UC7 = New DataColumn("EventSignUps_Profile_View_Profile_UC7", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_UC7)
                Me.columnEventSignUps_Profile_View_Profile_UC8 = New DataColumn("EventSignUps_Profile_View_Profile_UC8", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_UC8)
                Me.columnEventSignUps_Profile_View_Profile_UC9 = New DataColumn("EventSignUps_Profile_View_Profile_UC9", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_UC9)
                Me.columnEventSignUps_Profile_View_Profile_UC10 = New DataColumn("EventSignUps_Profile_View_Profile_UC10", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_UC10)
                Me.columnEventSignUps_Profile_View_Profile_UserName = New DataColumn("EventSignUps_Profile_View_Profile_UserName", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_UserName)
                Me.columnEventSignUps_Profile_View_Profile_Password = New DataColumn("EventSignUps_Profile_View_Profile_Password", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Password)
                Me.columnEventSignUps_Profile_View_Profile_PreferedContact = New DataColumn("EventSignUps_Profile_View_Profile_PreferedContact", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_PreferedContact)
                ' Inactive (Boolean) and DateInactive (Date) are separate columns. The table does
                ' not require a DateInactive when Inactive is True, or the reverse.
                Me.columnEventSignUps_Profile_View_Profile_Inactive = New DataColumn("EventSignUps_Profile_View_Profile_Inactive", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_Inactive)
                Me.columnEventSignUps_Profile_View_Profile_DateInactive = New DataColumn("EventSignUps_Profile_View_Profile_DateInactive", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_DateInactive)
                Me.columnEventSignUps_Profile_View_Profile_CustStatus = New DataColumn("EventSignUps_Profile_View_Profile_CustStatus", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_CustStatus)
                ' SoldBy and AssignedTo are Integer columns, while SoldByUserName and
                ' AssignedToUserName at the end of the Profile_ block are 100-character strings.
                ' Nothing here keeps either pair consistent.
                Me.columnEventSignUps_Profile_View_Profile_SoldBy = New DataColumn("EventSignUps_Profile_View_Profile_SoldBy", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_SoldBy)
                Me.columnEventSignUps_Profile_View_Profile_AssignedTo = New DataColumn("EventSignUps_Profile_View_Profile_AssignedTo", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_AssignedTo)
                Me.columnEventSignUps_Profile_View_Profile_BillManually = New DataColumn("EventSignUps_Profile_View_Profile_BillManually", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_BillManually)
                ' PreferredPaymentMethod, CreditRating and DBA are strings capped at 50, 10 and
                ' 150 characters below. A 12-character CreditRating value would therefore be
                ' rejected.
                Me.columnEventSignUps_Profile_View_Profile_PreferredPaymentMethod = New DataColumn("EventSignUps_Profile_View_Profile_PreferredPaymentMethod", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_PreferredPaymentMethod)
                Me.columnEventSignUps_Profile_View_Profile_CreditRating = New DataColumn("EventSignUps_Profile_View_Profile_CreditRating", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_CreditRating)
                Me.columnEventSignUps_Profile_View_Profile_DBA = New DataColumn("EventSignUps_Profile_View_Profile_DBA", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_DBA)
                Me.columnEventSignUps_Profile_View_Profile_NoEmail = New DataColumn("EventSignUps_Profile_View_Profile_NoEmail", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_NoEmail)
                ' ImageURL gets the same 1073741823 limit as EventSignUps_Comments. The NoEmail
                ' and NoFax columns on either side of it are nullable Booleans.
                Me.columnEventSignUps_Profile_View_Profile_ImageURL = New DataColumn("EventSignUps_Profile_View_Profile_ImageURL", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_ImageURL)
                Me.columnEventSignUps_Profile_View_Profile_NoFax = New DataColumn("EventSignUps_Profile_View_Profile_NoFax", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_NoFax)
                ' InheritAddressFrom and InheritPhoneFrom are Integer columns. This table only
                ' stores their values and does not resolve them to any other row.
                Me.columnEventSignUps_Profile_View_Profile_InheritAddressFrom = New DataColumn("EventSignUps_Profile_View_Profile_InheritAddressFrom", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_InheritAddressFrom)
                Me.columnEventSignUps_Profile_View_Profile_PreferredEmailType = New DataColumn("EventSignUps_Profile_View_Profile_PreferredEmailType", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_PreferredEmailType)
                Me.columnEventSignUps_Profile_View_Profile_InheritPhoneFrom = New DataColumn("EventSignUps_Profile_View_Profile_InheritPhoneFrom", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_InheritPhoneFrom)
                ' NextContactDate is a Date, and FD_RotateOrder after it is an Integer with no
                ' range rule.
                Me.columnEventSignUps_Profile_View_Profile_NextContactDate = New DataColumn("EventSignUps_Profile_View_Profile_NextContactDate", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_NextContactDate)
                Me.columnEventSignUps_Profile_View_Profile_FD_RotateOrder = New DataColumn("EventSignUps_Profile_View_Profile_FD_RotateOrder", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_FD_RotateOrder)
                Me.columnEventSignUps_Profile_View_Profile_AssignedToUserName = New DataColumn("EventSignUps_Profile_View_Profile_AssignedToUserName", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_AssignedToUserName)
                Me.columnEventSignUps_Profile_View_Profile_SoldByUserName = New DataColumn("EventSignUps_Profile_View_Profile_SoldByUserName", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Profile_SoldByUserName)
                ' Ordinal 127 starts the 26 MC_ columns, which end with MC_PhoneDefault at ordinal
                ' 152. Many mirror names in the Profile_ block, such as MC_FirstName and
                ' Profile_FirstName, but they are separate columns with their own values. Their
                ' limits match those counterparts, for example 100 for both first names and 10 for
                ' MC_MI as for Profile_Mi.
                Me.columnEventSignUps_Profile_View_MC_ReportName = New DataColumn("EventSignUps_Profile_View_MC_ReportName", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_ReportName)
                Me.columnEventSignUps_Profile_View_MC_FirstName = New DataColumn("EventSignUps_Profile_View_MC_FirstName", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_FirstName)
                Me.columnEventSignUps_Profile_View_MC_LastName = New DataColumn("EventSignUps_Profile_View_MC_LastName", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_LastName)
                Me.columnEventSignUps_Profile_View_MC_MI = New DataColumn("EventSignUps_Profile_View_MC_MI", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_MI)
                Me.columnEventSignUps_Profile_View_MC_Prefix = New DataColumn("EventSignUps_Profile_View_MC_Prefix", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_Prefix)
                Me.columnEventSignUps_Profile_View_MC_Suffix = New DataColumn("EventSignUps_Profile_View_MC_Suffix", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_Suffix)
                Me.columnEventSignUps_Profile_View_MC_Address1 = New DataColumn("EventSignUps_Profile_View_MC_Address1", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_Address1)
                Me.columnEventSignUps_Profile_View_MC_Address2 = New DataColumn("EventSignUps_Profile_View_MC_Address2", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_Address2)
                Me.columnEventSignUps_Profile_View_MC_City = New DataColumn("EventSignUps_Profile_View_MC_City", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_City)
                Me.columnEventSignUps_Profile_View_MC_State = New DataColumn("EventSignUps_Profile_View_MC_State", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_State)
                Me.columnEventSignUps_Profile_View_MC_Zip = New DataColumn("EventSignUps_Profile_View_MC_Zip", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_Zip)
                Me.columnEventSignUps_Profile_View_MC_ZipExt = New DataColumn("EventSignUps_Profile_View_MC_ZipExt", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_ZipExt)
                Me.columnEventSignUps_Profile_View_MC_County = New DataColumn("EventSignUps_Profile_View_MC_County", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_County)
                Me.columnEventSignUps_Profile_View_MC_Country = New DataColumn("EventSignUps_Profile_View_MC_Country", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_Country)
                ' RelationTitle (100 characters) and PersonalTitle (50) appear only in the MC_
                ' block. The nearest Profile_ column is Profile_Title, capped at 50.
                Me.columnEventSignUps_Profile_View_MC_RelationTitle = New DataColumn("EventSignUps_Profile_View_MC_RelationTitle", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_RelationTitle)
                Me.columnEventSignUps_Profile_View_MC_PersonalTitle = New DataColumn("EventSignUps_Profile_View_MC_PersonalTitle", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_PersonalTitle)
                Me.columnEventSignUps_Profile_View_MC_WorkPhone = New DataColumn("EventSignUps_Profile_View_MC_WorkPhone", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_WorkPhone)
                Me.columnEventSignUps_Profile_View_MC_HomePhone = New DataColumn("EventSignUps_Profile_View_MC_HomePhone", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_HomePhone)
                Me.columnEventSignUps_Profile_View_MC_CellPhone = New DataColumn("EventSignUps_Profile_View_MC_CellPhone", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_CellPhone)
                Me.columnEventSignUps_Profile_View_MC_Ext = New DataColumn("EventSignUps_Profile_View_MC_Ext", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_Ext)
                Me.columnEventSignUps_Profile_View_MC_Fax = New DataColumn("EventSignUps_Profile_View_MC_Fax", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_Fax)
                Me.columnEventSignUps_Profile_View_MC_Email = New DataColumn("EventSignUps_Profile_View_MC_Email", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_Email)
                Me.columnEventSignUps_Profile_View_MC_Website = New DataColumn("EventSignUps_Profile_View_MC_Website", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_Website)
                ' MC_Member and MC_Prospect are the only Boolean columns in the MC_ block. The
                ' Employee and Vendor flags exist only under Profile_.
                Me.columnEventSignUps_Profile_View_MC_Member = New DataColumn("EventSignUps_Profile_View_MC_Member", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_Member)
                Me.columnEventSignUps_Profile_View_MC_Prospect = New DataColumn("EventSignUps_Profile_View_MC_Prospect", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_Prospect)
                Me.columnEventSignUps_Profile_View_MC_PhoneDefault = New DataColumn("EventSignUps_Profile_View_MC_PhoneDefault", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MC_PhoneDefault)
                ' Ordinal 153 starts twelve ProfileAddress_ columns: six Mailing columns, then six
                ' Billing columns. Each set holds two address lines, city, state, zip and zip
                ' extension, and the block ends at ordinal 164.
                Me.columnEventSignUps_Profile_View_ProfileAddress_MailingAddress1 = New DataColumn("EventSignUps_Profile_View_ProfileAddress_MailingAddress1", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_ProfileAddress_MailingAddress1)
                Me.columnEventSignUps_Profile_View_ProfileAddress_MailingAddress2 = New DataColumn("EventSignUps_Profile_View_ProfileAddress_MailingAddress2", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_ProfileAddress_MailingAddress2)
                Me.columnEventSignUps_Profile_View_ProfileAddress_MailingCity = New DataColumn("EventSignUps_Profile_View_ProfileAddress_MailingCity", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_ProfileAddress_MailingCity)
                Me.columnEventSignUps_Profile_View_ProfileAddress_MailingState = New DataColumn("EventSignUps_Profile_View_ProfileAddress_MailingState", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_ProfileAddress_MailingState)
                Me.columnEventSignUps_Profile_View_ProfileAddress_MailingZip = New DataColumn("EventSignUps_Profile_View_ProfileAddress_MailingZip", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_ProfileAddress_MailingZip)
                Me.columnEventSignUps_Profile_View_ProfileAddress_MailingZipExt = New DataColumn("EventSignUps_Profile_View_ProfileAddress_MailingZipExt", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_ProfileAddress_MailingZipExt)
                ' The Billing set mirrors the Mailing set column for column, with the same limits
                ' of 150, 150, 100, 50, 50 and 10. It is independent of
                ' EventSignUps_CC_BillingAddress, which is a single writable 100-character line.
                Me.columnEventSignUps_Profile_View_ProfileAddress_BillingAddress1 = New DataColumn("EventSignUps_Profile_View_ProfileAddress_BillingAddress1", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_ProfileAddress_BillingAddress1)
                Me.columnEventSignUps_Profile_View_ProfileAddress_BillingAddress2 = New DataColumn("EventSignUps_Profile_View_ProfileAddress_BillingAddress2", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_ProfileAddress_BillingAddress2)
                Me.columnEventSignUps_Profile_View_ProfileAddress_BillingCity = New DataColumn("EventSignUps_Profile_View_ProfileAddress_BillingCity", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_ProfileAddress_BillingCity)
                Me.columnEventSignUps_Profile_View_ProfileAddress_BillingState = New DataColumn("EventSignUps_Profile_View_ProfileAddress_BillingState", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_ProfileAddress_BillingState)
                Me.columnEventSignUps_Profile_View_ProfileAddress_BillingZip = New DataColumn("EventSignUps_Profile_View_ProfileAddress_BillingZip", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_ProfileAddress_BillingZip)
                Me.columnEventSignUps_Profile_View_ProfileAddress_BillingZipExt = New DataColumn("EventSignUps_Profile_View_ProfileAddress_BillingZipExt", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_ProfileAddress_BillingZipExt)
                ' MemberSince (Date, ordinal 165) and MemberSource (string, ordinal 166) are
                ' independent of Profile_Member. A row can carry a MemberSince date while that
                ' flag is False or DBNull.
                Me.columnEventSignUps_Profile_View_Member_MemberSince = New DataColumn("EventSignUps_Profile_View_Member_MemberSince", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Member_MemberSince)
                Me.columnEventSignUps_Profile_View_Member_MemberSource = New DataColumn("EventSignUps_Profile_View_Member_MemberSource", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Member_MemberSource)
                ' LastActivityType and LastActivityDate, at ordinals 167 and 168, form a string
                ' and Date pair. No rule requires one to be set when the other is.
                Me.columnEventSignUps_Profile_View_MemberActivity_LastActivityType = New DataColumn("EventSignUps_Profile_View_MemberActivity_LastActivityType", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MemberActivity_LastActivityType)
                Me.columnEventSignUps_Profile_View_MemberActivity_LastActivityDate = New DataColumn("EventSignUps_Profile_View_MemberActivity_LastActivityDate", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_MemberActivity_LastActivityDate)
                ' Three Listing_ columns occupy ordinals 169 to 171. The category and subcategory
                ' are capped at 254 characters below and the description at 4000.
                Me.columnEventSignUps_Profile_View_Listing_PrimaryListingCategory = New DataColumn("EventSignUps_Profile_View_Listing_PrimaryListingCategory", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Listing_PrimaryListingCategory)
                Me.columnEventSignUps_Profile_View_Listing_PrimaryListingSubCategory = New DataColumn("EventSignUps_Profile_View_Listing_PrimaryListingSubCategory", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Listing_PrimaryListingSubCategory)
                Me.columnEventSignUps_Profile_View_Listing_PrimaryListingDescr = New DataColumn("EventSignUps_Profile_View_Listing_PrimaryListingDescr", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_Listing_PrimaryListingDescr)
                ' ProfileNotes_Notes, at ordinal 172, is the last column of the Profile_View_
                ' block and also takes a 4000-character limit.
                Me.columnEventSignUps_Profile_View_ProfileNotes_Notes = New DataColumn("EventSignUps_Profile_View_ProfileNotes_Notes", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventSignUps_Profile_View_ProfileNotes_Notes)
                ' Ordinal 173 opens the 42 EventList_ columns, ending with EventList_EntityID at
                ' 214. This id is spelled EventId while the sign-up column uses EventID. Name
                ' lookups in the Columns collection ignore case when only one column matches, so
                ' either casing finds its own column, because the full names differ.
                Me.columnEventList_EventId = New DataColumn("EventList_EventId", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_EventId)
                ' EventTime and EndTime are strings of up to 50 characters, while EventDate and
                ' EventEndDate are Date columns. The table never combines them, so sorting or
                ' filtering on EventDate ignores whatever EventTime holds.
                Me.columnEventList_EventTime = New DataColumn("EventList_EventTime", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_EventTime)
                Me.columnEventList_EndTime = New DataColumn("EventList_EndTime", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_EndTime)
                Me.columnEventList_EventDate = New DataColumn("EventList_EventDate", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_EventDate)
                Me.columnEventList_EventEndDate = New DataColumn("EventList_EventEndDate", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_EventEndDate)
                Me.columnEventList_EventType = New DataColumn("EventList_EventType", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_EventType)
                ' Descr is the only column given MaxLength Integer.MaxValue (2147483647) below,
                ' the largest limit in the table. Location, MapLink, WeatherLink and
                ' SpecialRegistrationURL take 1073741823 instead.
                Me.columnEventList_Descr = New DataColumn("EventList_Descr", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_Descr)
                Me.columnEventList_DateCreated = New DataColumn("EventList_DateCreated", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_DateCreated)
                Me.columnEventList_DateChanged = New DataColumn("EventList_DateChanged", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_DateChanged)
                Me.columnEventList_Location = New DataColumn("EventList_Location", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_Location)
                Me.columnEventList_Phone = New DataColumn("EventList_Phone", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_Phone)
                Me.columnEventList_Email = New DataColumn("EventList_Email", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_Email)
                Me.columnEventList_RelatedWebsite = New DataColumn("EventList_RelatedWebsite", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_RelatedWebsite)
                Me.columnEventList_EventName = New DataColumn("EventList_EventName", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_EventName)
                ' MaxAttendees is an Integer with no link to EventSignUps_Attendees. The table
                ' does not sum attendees, and it does not refuse a row whose count exceeds this
                ' value.
                Me.columnEventList_MaxAttendees = New DataColumn("EventList_MaxAttendees", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_MaxAttendees)
                Me.columnEventList_Address1 = New DataColumn("EventList_Address1", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_Address1)
                Me.columnEventList_Address2 = New DataColumn("EventList_Address2", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_Address2)
                Me.columnEventList_City = New DataColumn("EventList_City", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_City)
                Me.columnEventList_State = New DataColumn("EventList_State", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_State)
                Me.columnEventList_Zip = New DataColumn("EventList_Zip", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_Zip)
                Me.columnEventList_ZipExt = New DataColumn("EventList_ZipExt", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_ZipExt)
                ' OrgEvent, IsPublic, MembersOnly and Internal are independent nullable Booleans.
                ' Like every EventList_ column, they are read-only once the row is in the table.
                Me.columnEventList_OrgEvent = New DataColumn("EventList_OrgEvent", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_OrgEvent)
                Me.columnEventList_IsPublic = New DataColumn("EventList_IsPublic", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_IsPublic)
                Me.columnEventList_MembersOnly = New DataColumn("EventList_MembersOnly", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_MembersOnly)
                Me.columnEventList_Internal = New DataColumn("EventList_Internal", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_Internal)
                Me.columnEventList_ProfileID = New DataColumn("EventList_ProfileID", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_ProfileID)
                Me.columnEventList_Closed = New DataColumn("EventList_Closed", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_Closed)
                Me.columnEventList_AssignedTo = New DataColumn("EventList_AssignedTo", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_AssignedTo)
                ' DisableRegistration and Closed are stored flags only. Adding a sign-up row whose
                ' EventList_Closed is True is not blocked by anything in this table.
                Me.columnEventList_DisableRegistration = New DataColumn("EventList_DisableRegistration", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_DisableRegistration)
                Me.columnEventList_SendQuestionsToEmail = New DataColumn("EventList_SendQuestionsToEmail", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_SendQuestionsToEmail)
                Me.columnEventList_SpecialRegistrationURL = New DataColumn("EventList_SpecialRegistrationURL", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_SpecialRegistrationURL)
                Me.columnEventList_ProjectID = New DataColumn("EventList_ProjectID", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_ProjectID)
                Me.columnEventList_FreeEvent = New DataColumn("EventList_FreeEvent", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_FreeEvent)
                ' Six Accept flags occupy ordinals 206 to 211 as independent nullable Booleans.
                ' Nothing compares them with EventSignUps_CC_TypeOfCard or
                ' EventSignUps_PaymentOption.
                Me.columnEventList_AcceptAmex = New DataColumn("EventList_AcceptAmex", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_AcceptAmex)
                Me.columnEventList_AcceptMasterCard = New DataColumn("EventList_AcceptMasterCard", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_AcceptMasterCard)
                Me.columnEventList_AcceptVisa = New DataColumn("EventList_AcceptVisa", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_AcceptVisa)
                Me.columnEventList_AcceptDiscover = New DataColumn("EventList_AcceptDiscover", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_AcceptDiscover)
                Me.columnEventList_AcceptBillSignUp = New DataColumn("EventList_AcceptBillSignUp", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_AcceptBillSignUp)
                Me.columnEventList_AcceptPayAtDoor = New DataColumn("EventList_AcceptPayAtDoor", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_AcceptPayAtDoor)
                ' MapLink and WeatherLink are held as strings of up to 1073741823 characters, not
                ' as Uri values, so no URL format is checked.
                Me.columnEventList_MapLink = New DataColumn("EventList_MapLink", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_MapLink)
                Me.columnEventList_WeatherLink = New DataColumn("EventList_WeatherLink", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_WeatherLink)
                ' EntityID, at ordinal 214, closes the EventList_ block. Like the rest of the
                ' block, it becomes ReadOnly below.
                Me.columnEventList_EntityID = New DataColumn("EventList_EntityID", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventList_EntityID)
                ' Ordinal 215 begins 24 InvoiceLineItem_ columns, ending with PledgeID at 238.
                ' They share a row with the sign-up, and the table defines no child table, so a
                ' row carries at most one line item. A second row with the same
                ' EventSignUps_EventSignUpID is rejected by the key.
                Me.columnInvoiceLineItem_LineItemID = New DataColumn("InvoiceLineItem_LineItemID", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoiceLineItem_LineItemID)
                Me.columnInvoiceLineItem_InvoiceNum = New DataColumn("InvoiceLineItem_InvoiceNum", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoiceLineItem_InvoiceNum)
                Me.columnInvoiceLineItem_Item = New DataColumn("InvoiceLineItem_Item", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoiceLineItem_Item)
                Me.columnInvoiceLineItem_ItemNum = New DataColumn("InvoiceLineItem_ItemNum", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoiceLineItem_ItemNum)
                ' UnitPrice, Quantity, BasePrice, FlatFee and Amount are all Double. None has an
                ' expression, so nothing here derives one from another.
                Me.columnInvoiceLineItem_UnitPrice = New DataColumn("InvoiceLineItem_UnitPrice", GetType(Double), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoiceLineItem_UnitPrice)
                Me.columnInvoiceLineItem_Quantity = New DataColumn("InvoiceLineItem_Quantity", GetType(Double), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoiceLineItem_Quantity)
                Me.columnInvoiceLineItem_BasePrice = New DataColumn("InvoiceLineItem_BasePrice", GetType(Double), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoiceLineItem_BasePrice)
                Me.columnInvoiceLineItem_FlatFee = New DataColumn("InvoiceLineItem_FlatFee", GetType(Double), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoiceLineItem_FlatFee)
                Me.columnInvoiceLineItem_Descr = New DataColumn("InvoiceLineItem_Descr", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoiceLineItem_Descr)
                ' Amount is a stored column with no expression. For a row with UnitPrice 10 and
                ' Quantity 3, it holds whatever value the row was given, not a computed 30.
                Me.columnInvoiceLineItem_Amount = New DataColumn("InvoiceLineItem_Amount", GetType(Double), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoiceLineItem_Amount)
                Me.columnInvoiceLineItem_Taxable = New DataColumn("InvoiceLineItem_Taxable", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoiceLineItem_Taxable)
                Me.columnInvoiceLineItem_Options = New DataColumn("InvoiceLineItem_Options", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoiceLineItem_Options)
                Me.columnInvoiceLineItem_DateCreated = New DataColumn("InvoiceLineItem_DateCreated", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoiceLineItem_DateCreated)
                Me.columnInvoiceLineItem_DateChanged = New DataColumn("InvoiceLineItem_DateChanged", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoiceLineItem_DateChanged)
                Me.columnInvoiceLineItem_ChangedBy = New DataColumn("InvoiceLineItem_ChangedBy", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoiceLineItem_ChangedBy)
                Me.columnInvoiceLineItem_SoldBy = New DataColumn("InvoiceLineItem_SoldBy", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoiceLineItem_SoldBy)
                Me.columnInvoiceLineItem_ApplyDate = New DataColumn("InvoiceLineItem_ApplyDate", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoiceLineItem_ApplyDate)
                ' ServicePeriod_StartPeriod and ServicePeriod_EndPeriod are Date columns with no
                ' ordering rule, so an end before the start is stored as given.
                Me.columnInvoiceLineItem_ServicePeriod_StartPeriod = New DataColumn("InvoiceLineItem_ServicePeriod_StartPeriod", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoiceLineItem_ServicePeriod_StartPeriod)
                Me.columnInvoiceLineItem_ServicePeriod_EndPeriod = New DataColumn("InvoiceLineItem_ServicePeriod_EndPeriod", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoiceLineItem_ServicePeriod_EndPeriod)
                ' CommissionPercent and CommissionAmount are independent Double columns. The table
                ' does not compute either one from the other or from Amount.
                Me.columnInvoiceLineItem_CommissionPercent = New DataColumn("InvoiceLineItem_CommissionPercent", GetType(Double), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoiceLineItem_CommissionPercent)
                Me.columnInvoiceLineItem_CommissionAmount = New DataColumn("InvoiceLineItem_CommissionAmount", GetType(Double), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoiceLineItem_CommissionAmount)
                ' InvoiceLineItem_EventSignUpID is a plain Integer. No constraint requires it to
                ' equal EventSignUps_EventSignUpID in the same row, and the BillingID and PledgeID
                ' columns that follow are likewise unconstrained.
                Me.columnInvoiceLineItem_EventSignUpID = New DataColumn("InvoiceLineItem_EventSignUpID", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoiceLineItem_EventSignUpID)
                Me.columnInvoiceLineItem_BillingID = New DataColumn("InvoiceLineItem_BillingID", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoiceLineItem_BillingID)
                Me.columnInvoiceLineItem_PledgeID = New DataColumn("InvoiceLineItem_PledgeID", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoiceLineItem_PledgeID)
                ' Ordinal 239 starts six amount columns without a table prefix, ending with
                ' AdjustedAmountDue at 244. All are Double, nullable and read-only.
                Me.columnPaymentAmount = New DataColumn("PaymentAmount", GetType(Double), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnPaymentAmount)
                Me.columnLineItemAdjustmentAmount = New DataColumn("LineItemAdjustmentAmount", GetType(Double), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnLineItemAdjustmentAmount)
                Me.columnPaymentAdjustmentAmount = New DataColumn("PaymentAdjustmentAmount", GetType(Double), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnPaymentAdjustmentAmount)
                Me.columnAdjustedLineItemAmount = New DataColumn("AdjustedLineItemAmount", GetType(Double), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnAdjustedLineItemAmount)
                Me.columnAdjustedPaymentAmount = New DataColumn("AdjustedPaymentAmount", GetType(Double), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnAdjustedPaymentAmount)
                ' AdjustedAmountDue has no expression, so it is not derived from the five columns
                ' before it. With AdjustedLineItemAmount 100 and AdjustedPaymentAmount 40, it does
                ' not become 60 on its own; it keeps whatever value the row was given.
                Me.columnAdjustedAmountDue = New DataColumn("AdjustedAmountDue", GetType(Double), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnAdjustedAmountDue)
                ' Ordinal 245 opens 44 Invoice_ columns, ending with Invoice_CollectionRep at 288.
                ' Invoice_InvoiceNum and InvoiceLineItem_InvoiceNum are separate Integer columns
                ' and can differ within a row without error.
                Me.columnInvoice_InvoiceNum = New DataColumn("Invoice_InvoiceNum", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoice_InvoiceNum)
                Me.columnInvoice_InvoiceDate = New DataColumn("Invoice_InvoiceDate", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoice_InvoiceDate)
                Me.columnInvoice_AmountPaid = New DataColumn("Invoice_AmountPaid", GetType(Double), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoice_AmountPaid)
                Me.columnInvoice_ProfileID = New DataColumn("Invoice_ProfileID", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoice_ProfileID)
                ' The BillTo set covers name, two address lines, city, state, zip and zip
                ' extension. Their limits below are 150, 150, 150, 100, 50, 50 and 10.
                Me.columnInvoice_BillToName = New DataColumn("Invoice_BillToName", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoice_BillToName)
                Me.columnInvoice_BillToAddress1 = New DataColumn("Invoice_BillToAddress1", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoice_BillToAddress1)
                Me.columnInvoice_BillToAddress2 = New DataColumn("Invoice_BillToAddress2", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoice_BillToAddress2)
                Me.columnInvoice_BillToCity = New DataColumn("Invoice_BillToCity", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoice_BillToCity)
                Me.columnInvoice_BillToState = New DataColumn("Invoice_BillToState", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoice_BillToState)
                Me.columnInvoice_BillToZip = New DataColumn("Invoice_BillToZip", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoice_BillToZip)
                Me.columnInvoice_BillToZipExt = New DataColumn("Invoice_BillToZipExt", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoice_BillToZipExt)
                ' The ShipTo set repeats the BillTo layout with the same limits. The two sets hold
                ' independent values, and nothing copies one into the other.
                Me.columnInvoice_ShipToName = New DataColumn("Invoice_ShipToName", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoice_ShipToName)
                Me.columnInvoice_ShipToAddress1 = New DataColumn("Invoice_ShipToAddress1", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoice_ShipToAddress1)
                Me.columnInvoice_ShipToAddress2 = New DataColumn("Invoice_ShipToAddress2", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoice_ShipToAddress2)
                Me.columnInvoice_ShipToCity = New DataColumn("Invoice_ShipToCity", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoice_ShipToCity)
                Me.columnInvoice_ShipToState = New DataColumn("Invoice_ShipToState", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoice_ShipToState)
                Me.columnInvoice_ShipToZip = New DataColumn("Invoice_ShipToZip", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoice_ShipToZip)
                Me.columnInvoice_ShipToZipExt = New DataColumn("Invoice_ShipToZipExt", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoice_ShipToZipExt)
                Me.columnInvoice_Attention = New DataColumn("Invoice_Attention", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoice_Attention)
                ' DateDue is a Date with no ordering rule against Invoice_InvoiceDate. It is also
                ' separate from EventPrice_InvoiceDateDue further on.
                Me.columnInvoice_DateDue = New DataColumn("Invoice_DateDue", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoice_DateDue)
                Me.columnInvoice_Terms = New DataColumn("Invoice_Terms", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoice_Terms)
                Me.columnInvoice_PO = New DataColumn("Invoice_PO", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoice_PO)
                Me.columnInvoice_Rep = New DataColumn("Invoice_Rep", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoice_Rep)
                Me.columnInvoice_ShipVia = New DataColumn("Invoice_ShipVia", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoice_ShipVia)
                ' DiscountType is a 50-character string paired with the Double DiscountAmount. The
                ' table does not interpret the type or apply the amount.
                Me.columnInvoice_DiscountType = New DataColumn("Invoice_DiscountType", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoice_DiscountType)
                Me.columnInvoice_DiscountAmount = New DataColumn("Invoice_DiscountAmount", GetType(Double), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoice_DiscountAmount)
                ' Invoice_TaxType is a string here, while InvoiceLineItem_RevenueItems_TaxType and
                ' EventPrice_RevenueItem_TaxType are Boolean. A value copied between them has to
                ' be converted, and text that is not a Boolean literal cannot be stored in the
                ' Boolean columns.
                Me.columnInvoice_TaxType = New DataColumn("Invoice_TaxType", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoice_TaxType)
                Me.columnInvoice_TaxAmount = New DataColumn("Invoice_TaxAmount", GetType(Double), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoice_TaxAmount)
                Me.columnInvoice_ShippingCost = New DataColumn("Invoice_ShippingCost", GetType(Double), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoice_ShippingCost)
                ' TotalCost is stored, not computed. The table does not add DiscountAmount,
                ' TaxAmount or ShippingCost to anything, so TotalCost holds the value it was
                ' loaded with.
                Me.columnInvoice_TotalCost = New DataColumn("Invoice_TotalCost", GetType(Double), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoice_TotalCost)
                Me.columnInvoice_ReferenceNum = New DataColumn("Invoice_ReferenceNum", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoice_ReferenceNum)
                Me.columnInvoice_Memo = New DataColumn("Invoice_Memo", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoice_Memo)
                Me.columnInvoice_CustComments = New DataColumn("Invoice_CustComments", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoice_CustComments)
                Me.columnInvoice_DateCreated = New DataColumn("Invoice_DateCreated", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoice_DateCreated)
                Me.columnInvoice_DateChanged = New DataColumn("Invoice_DateChanged", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoice_DateChanged)
                Me.columnInvoice_ChangedBy = New DataColumn("Invoice_ChangedBy", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoice_ChangedBy)
                ' Posted and DatePosted, like InvoiceSent and DateSent further on, are Boolean and
                ' Date pairs with no rule tying the flag to the date.
                Me.columnInvoice_Posted = New DataColumn("Invoice_Posted", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoice_Posted)
                Me.columnInvoice_DatePosted = New DataColumn("Invoice_DatePosted", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoice_DatePosted)
                ' Batch_Creation and Batch_Posting are strings capped at 50 characters below.
                Me.columnInvoice_Batch_Creation = New DataColumn("Invoice_Batch_Creation", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoice_Batch_Creation)
                Me.columnInvoice_Batch_Posting = New DataColumn("Invoice_Batch_Posting", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoice_Batch_Posting)
                Me.columnInvoice_InvoiceSent = New DataColumn("Invoice_InvoiceSent", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoice_InvoiceSent)
                Me.columnInvoice_DateSent = New DataColumn("Invoice_DateSent", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoice_DateSent)
                Me.columnInvoice_SentBy = New DataColumn("Invoice_SentBy", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoice_SentBy)
                ' CollectionRep, at ordinal 288, is an Integer, while Invoice_Rep above it is a
                ' 50-character string. They are separate values with no link.
                Me.columnInvoice_CollectionRep = New DataColumn("Invoice_CollectionRep", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoice_CollectionRep)
                ' Ordinal 289 begins 21 InvoiceLineItem_RevenueItems_ columns, ending at 309. The
                ' EventPrice_RevenueItem_ block at 325 to 345 has the same 21 name suffixes in the
                ' same order, with matching types and MaxLength values.
                Me.columnInvoiceLineItem_RevenueItems_ItemNum = New DataColumn("InvoiceLineItem_RevenueItems_ItemNum", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoiceLineItem_RevenueItems_ItemNum)
                Me.columnInvoiceLineItem_RevenueItems_ItemName = New DataColumn("InvoiceLineItem_RevenueItems_ItemName", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoiceLineItem_RevenueItems_ItemName)
                Me.columnInvoiceLineItem_RevenueItems_Descr = New DataColumn("InvoiceLineItem_RevenueItems_Descr", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoiceLineItem_RevenueItems_Descr)
                Me.columnInvoiceLineItem_RevenueItems_UnitPrice = New DataColumn("InvoiceLineItem_RevenueItems_UnitPrice", GetType(Double), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoiceLineItem_RevenueItems_UnitPrice)
                Me.columnInvoiceLineItem_RevenueItems_Taxable = New DataColumn("InvoiceLineItem_RevenueItems_Taxable", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoiceLineItem_RevenueItems_Taxable)
                Me.columnInvoiceLineItem_RevenueItems_BasePrice = New DataColumn("InvoiceLineItem_RevenueItems_BasePrice", GetType(Double), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoiceLineItem_RevenueItems_BasePrice)
                Me.columnInvoiceLineItem_RevenueItems_FlatFee = New DataColumn("InvoiceLineItem_RevenueItems_FlatFee", GetType(Double), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoiceLineItem_RevenueItems_FlatFee)
                ' GLAccountNum is a 50-character string, and NormalBalance after it is capped at
                ' 10. Both are stored as text with no lookup.
                Me.columnInvoiceLineItem_RevenueItems_GLAccountNum = New DataColumn("InvoiceLineItem_RevenueItems_GLAccountNum", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoiceLineItem_RevenueItems_GLAccountNum)
                Me.columnInvoiceLineItem_RevenueItems_NormalBalance = New DataColumn("InvoiceLineItem_RevenueItems_NormalBalance", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoiceLineItem_RevenueItems_NormalBalance)
                ' DuesType is a nullable Boolean here, unlike the string-typed type columns in the
                ' Invoice_ block.
                Me.columnInvoiceLineItem_RevenueItems_DuesType = New DataColumn("InvoiceLineItem_RevenueItems_DuesType", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoiceLineItem_RevenueItems_DuesType)
                Me.columnInvoiceLineItem_RevenueItems_DateCreated = New DataColumn("InvoiceLineItem_RevenueItems_DateCreated", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoiceLineItem_RevenueItems_DateCreated)
                Me.columnInvoiceLineItem_RevenueItems_DateChanged = New DataColumn("InvoiceLineItem_RevenueItems_DateChanged", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoiceLineItem_RevenueItems_DateChanged)
                Me.columnInvoiceLineItem_RevenueItems_DeferredRevenue = New DataColumn("InvoiceLineItem_RevenueItems_DeferredRevenue", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoiceLineItem_RevenueItems_DeferredRevenue)
                ' DebitAccount and CreditAccount are 50-character strings. The table does not
                ' require them to differ from each other or from GLAccountNum.
                Me.columnInvoiceLineItem_RevenueItems_DebitAccount = New DataColumn("InvoiceLineItem_RevenueItems_DebitAccount", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoiceLineItem_RevenueItems_DebitAccount)
                Me.columnInvoiceLineItem_RevenueItems_CreditAccount = New DataColumn("InvoiceLineItem_RevenueItems_CreditAccount", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoiceLineItem_RevenueItems_CreditAccount)
                Me.columnInvoiceLineItem_RevenueItems_CashBasis = New DataColumn("InvoiceLineItem_RevenueItems_CashBasis", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoiceLineItem_RevenueItems_CashBasis)
                ' TaxType is Boolean here, with TaxPercent and TaxFlatAmount as Double columns. No
                ' rule in this table picks between the percent and the flat amount.
                Me.columnInvoiceLineItem_RevenueItems_TaxType = New DataColumn("InvoiceLineItem_RevenueItems_TaxType", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoiceLineItem_RevenueItems_TaxType)
                Me.columnInvoiceLineItem_RevenueItems_TaxPercent = New DataColumn("InvoiceLineItem_RevenueItems_TaxPercent", GetType(Double), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoiceLineItem_RevenueItems_TaxPercent)
                Me.columnInvoiceLineItem_RevenueItems_TaxFlatAmount = New DataColumn("InvoiceLineItem_RevenueItems_TaxFlatAmount", GetType(Double), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoiceLineItem_RevenueItems_TaxFlatAmount)
                Me.columnInvoiceLineItem_RevenueItems_Inactive = New DataColumn("InvoiceLineItem_RevenueItems_Inactive", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoiceLineItem_RevenueItems_Inactive)
                Me.columnInvoiceLineItem_RevenueItems_Pledge = New DataColumn("InvoiceLineItem_RevenueItems_Pledge", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnInvoiceLineItem_RevenueItems_Pledge)
                ' Ordinal 310 starts 15 EventPrice_ columns (310 to 324), followed by the
                ' EventPrice_RevenueItem_ columns. EventPrice_EventID is a third event id
                ' alongside EventSignUps_EventID and EventList_EventId, and no constraint makes
                ' the three match.
                Me.columnEventPrice_EventPriceID = New DataColumn("EventPrice_EventPriceID", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_EventPriceID)
                Me.columnEventPrice_EventID = New DataColumn("EventPrice_EventID", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_EventID)
                Me.columnEventPrice_DateCreated = New DataColumn("EventPrice_DateCreated", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_DateCreated)
                Me.columnEventPrice_DateChanged = New DataColumn("EventPrice_DateChanged", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_DateChanged)
                Me.columnEventPrice_ItemNum = New DataColumn("EventPrice_ItemNum", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_ItemNum)
                Me.columnEventPrice_UnitPrice = New DataColumn("EventPrice_UnitPrice", GetType(Double), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_UnitPrice)
                Me.columnEventPrice_BasePrice = New DataColumn("EventPrice_BasePrice", GetType(Double), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_BasePrice)
                Me.columnEventPrice_FlatFee = New DataColumn("EventPrice_FlatFee", GetType(Double), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_FlatFee)
                Me.columnEventPrice_Descr = New DataColumn("EventPrice_Descr", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_Descr)
                ' AttendeesForItem and MaxItemsAvail are Integer columns. Neither is checked
                ' against EventSignUps_Attendees or EventSignUps_Quantity.
                Me.columnEventPrice_AttendeesForItem = New DataColumn("EventPrice_AttendeesForItem", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_AttendeesForItem)
                Me.columnEventPrice_Taxable = New DataColumn("EventPrice_Taxable", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_Taxable)
                Me.columnEventPrice_IsPublic = New DataColumn("EventPrice_IsPublic", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_IsPublic)
                Me.columnEventPrice_IsSponsorShip = New DataColumn("EventPrice_IsSponsorShip", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_IsSponsorShip)
                Me.columnEventPrice_MaxItemsAvail = New DataColumn("EventPrice_MaxItemsAvail", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_MaxItemsAvail)
                ' InvoiceDateDue is a Date independent of Invoice_DateDue. This table copies
                ' neither one into the other.
                Me.columnEventPrice_InvoiceDateDue = New DataColumn("EventPrice_InvoiceDateDue", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_InvoiceDateDue)
                ' Ordinal 325 starts the 21 EventPrice_RevenueItem_ columns, ending at 345, which
                ' mirror the InvoiceLineItem_RevenueItems_ block.
                Me.columnEventPrice_RevenueItem_ItemNum = New DataColumn("EventPrice_RevenueItem_ItemNum", GetType(Integer), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_ItemNum)
                Me.columnEventPrice_RevenueItem_ItemName = New DataColumn("EventPrice_RevenueItem_ItemName", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_ItemName)
                Me.columnEventPrice_RevenueItem_Descr = New DataColumn("EventPrice_RevenueItem_Descr", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_Descr)
                Me.columnEventPrice_RevenueItem_UnitPrice = New DataColumn("EventPrice_RevenueItem_UnitPrice", GetType(Double), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_UnitPrice)
                Me.columnEventPrice_RevenueItem_Taxable = New DataColumn("EventPrice_RevenueItem_Taxable", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_Taxable)
                Me.columnEventPrice_RevenueItem_BasePrice = New DataColumn("EventPrice_RevenueItem_BasePrice", GetType(Double), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_BasePrice)
                Me.columnEventPrice_RevenueItem_FlatFee = New DataColumn("EventPrice_RevenueItem_FlatFee", GetType(Double), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_FlatFee)
                Me.columnEventPrice_RevenueItem_GLAccountNum = New DataColumn("EventPrice_RevenueItem_GLAccountNum", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_GLAccountNum)
                Me.columnEventPrice_RevenueItem_NormalBalance = New DataColumn("EventPrice_RevenueItem_NormalBalance", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_NormalBalance)
                Me.columnEventPrice_RevenueItem_DuesType = New DataColumn("EventPrice_RevenueItem_DuesType", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_DuesType)
                Me.columnEventPrice_RevenueItem_DateCreated = New DataColumn("EventPrice_RevenueItem_DateCreated", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_DateCreated)
                Me.columnEventPrice_RevenueItem_DateChanged = New DataColumn("EventPrice_RevenueItem_DateChanged", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_DateChanged)
                Me.columnEventPrice_RevenueItem_DeferredRevenue = New DataColumn("EventPrice_RevenueItem_DeferredRevenue", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_DeferredRevenue)
                Me.columnEventPrice_RevenueItem_DebitAccount = New DataColumn("EventPrice_RevenueItem_DebitAccount", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_DebitAccount)
                Me.columnEventPrice_RevenueItem_CreditAccount = New DataColumn("EventPrice_RevenueItem_CreditAccount", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_CreditAccount)
                Me.columnEventPrice_RevenueItem_CashBasis = New DataColumn("EventPrice_RevenueItem_CashBasis", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_CashBasis)
                Me.columnEventPrice_RevenueItem_TaxType = New DataColumn("EventPrice_RevenueItem_TaxType", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_TaxType)
                Me.columnEventPrice_RevenueItem_TaxPercent = New DataColumn("EventPrice_RevenueItem_TaxPercent", GetType(Double), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_TaxPercent)
                Me.columnEventPrice_RevenueItem_TaxFlatAmount = New DataColumn("EventPrice_RevenueItem_TaxFlatAmount", GetType(Double), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_TaxFlatAmount)
                Me.columnEventPrice_RevenueItem_Inactive = New DataColumn("EventPrice_RevenueItem_Inactive", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_Inactive)
                Me.columnEventPrice_RevenueItem_Pledge = New DataColumn("EventPrice_RevenueItem_Pledge", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventPrice_RevenueItem_Pledge)
                ' Ordinal 346 starts the last five columns, the EventTypes_ block, ending at 350.
                ' EventTypes_EventType is capped at 50 characters below, while EventList_EventType
                ' allows 100, so a 60-character type fits one column but not the other.
                Me.columnEventTypes_EventType = New DataColumn("EventTypes_EventType", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventTypes_EventType)
                Me.columnEventTypes_Descr = New DataColumn("EventTypes_Descr", GetType(String), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventTypes_Descr)
                Me.columnEventTypes_DateCreated = New DataColumn("EventTypes_DateCreated", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventTypes_DateCreated)
                Me.columnEventTypes_DateChanged = New DataColumn("EventTypes_DateChanged", GetType(Date), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventTypes_DateChanged)
                ' EventTypes_IsPublic is the last column, at ordinal 350, so the table holds 351
                ' columns. A column appended after it gets ordinal 351 and leaves every existing
                ' ordinal unchanged.
                Me.columnEventTypes_IsPublic = New DataColumn("EventTypes_IsPublic", GetType(Boolean), Nothing, System.Data.MappingType.Element)
                MyBase.Columns.Add(Me.columnEventTypes_IsPublic)
                ' The third argument, True, marks this unique constraint as the primary key, so
                ' the table's PrimaryKey becomes this one column and Rows.Find can look rows up by
                ' its value. Adding a second row with an existing id raises ConstraintException.
                ' Reusing the name "Constraint1" for another constraint on this table raises
                ' DuplicateNameException.
                Me.Constraints.Add(New UniqueConstraint("Constraint1", New DataColumn() {Me.columnEventSignUps_EventSignUpID}, true))
                ' AutoIncrement uses the default seed 0 and step 1 because neither is set, so
                ' three rows added to an empty table get 0, 1 and 2. When a row with a larger
                ' explicit value, such as 57, is loaded, the counter moves past it and the next
                ' new row gets 58.
                Me.columnEventSignUps_EventSignUpID.AutoIncrement = true
                ' Being part of the primary key already rules out nulls, so this setting agrees
                ' with the constraint. A row whose id is DBNull is refused with
                ' NoNullAllowedException; rows created with NewRow avoid this because
                ' auto-numbering fills the id.
                Me.columnEventSignUps_EventSignUpID.AllowDBNull = false
                ' A row from NewRow already carries its auto-number while detached. After
                ' Rows.Add, assigning the id through the row raises ReadOnlyException, so code
                ' cannot renumber a row in place.
                Me.columnEventSignUps_EventSignUpID.ReadOnly = true
                ' Because the unique constraint covers this single column, Unique already reads
                ' True at this point. The assignment changes nothing and adds no second
                ' constraint, so Constraints still holds one entry.
                Me.columnEventSignUps_EventSignUpID.Unique = true
                ' From here to CheckNum and RefNo, limits apply to the writable sign-up strings. A
                ' 255-character FName is rejected while 254 fits. MaxLength is also written out as
                ' a maxLength restriction when the schema is saved with WriteXmlSchema.
                Me.columnEventSignUps_FName.MaxLength = 254
                Me.columnEventSignUps_LName.MaxLength = 254
                ' Phone and Ext share a 50-character cap. The profile columns WorkPhone, HomePhone
                ' and CellPhone use the same 50.
                Me.columnEventSignUps_Phone.MaxLength = 50
                Me.columnEventSignUps_Ext.MaxLength = 50
                Me.columnEventSignUps_Email.MaxLength = 254
                Me.columnEventSignUps_Address1.MaxLength = 254
                Me.columnEventSignUps_Address2.MaxLength = 254
                Me.columnEventSignUps_City.MaxLength = 254
                ' EventSignUps_State allows 50 characters but EventSignUps_CC_State only 10, so a
                ' 12-character state fits the first column and is rejected by the second.
                Me.columnEventSignUps_State.MaxLength = 50
                Me.columnEventSignUps_Zip.MaxLength = 50
                ' ZipExt allows 10 characters against 50 for Zip, the same pairing used in the
                ' profile, MC_, address and invoice blocks.
                Me.columnEventSignUps_ZipExt.MaxLength = 10
                ' 1073741823 is 2^30 − 1. The same value is reused for ImageURL, Location,
                ' MapLink, WeatherLink and SpecialRegistrationURL.
                Me.columnEventSignUps_Comments.MaxLength = 1073741823
                Me.columnEventSignUps_ReminderType.MaxLength = 50
                Me.columnEventSignUps_Prefix.MaxLength = 50
                Me.columnEventSignUps_Suffix.MaxLength = 50
                Me.columnEventSignUps_OrgName.MaxLength = 254
                Me.columnEventSignUps_Title.MaxLength = 50
                ' The CC_ string limits here are 100, 100, 50, 10, 20, 254 and 10, followed by 50
                ' for CC_TypeOfCard. CC_MonthExpire and CC_YearExpire are Integer and get no
                ' MaxLength.
                Me.columnEventSignUps_CC_NameOnCard.MaxLength = 100
                Me.columnEventSignUps_CC_BillingAddress.MaxLength = 100
                Me.columnEventSignUps_CC_City.MaxLength = 50
                Me.columnEventSignUps_CC_State.MaxLength = 10
                Me.columnEventSignUps_CC_Zip.MaxLength = 20
                Me.columnEventSignUps_CC_CardNumber.MaxLength = 254
                Me.columnEventSignUps_CC_SecurityCode.MaxLength = 10
                Me.columnEventSignUps_CC_TypeOfCard.MaxLength = 50
                ' CheckNum and RefNo are the last sign-up limits. The sign-up's Integer, Double,
                ' Date and Boolean columns get no MaxLength, since that property only constrains
                ' text.
                Me.columnEventSignUps_CheckNum.MaxLength = 50
                Me.columnEventSignUps_RefNo.MaxLength = 50
                ' ReadOnly settings start here with the first profile-view column, and from this
                ' point every column gets one, alongside any MaxLength. A detached row from NewRow
                ' can still be given values for these columns. Once the row is in the table,
                ' assigning one raises ReadOnlyException.
                Me.columnEventSignUps_Profile_View_Profile_ProfileId.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_OrgInd.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_OrgName.ReadOnly = true
                ' Profile_View_Profile_OrgName is capped at 150, while EventSignUps_OrgName allows
                ' 254. A 200-character organization name fits the sign-up column but is too long
                ' for this one.
                Me.columnEventSignUps_Profile_View_Profile_OrgName.MaxLength = 150
                Me.columnEventSignUps_Profile_View_Profile_FirstName.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_FirstName.MaxLength = 100
                Me.columnEventSignUps_Profile_View_Profile_LastName.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_LastName.MaxLength = 100
                Me.columnEventSignUps_Profile_View_Profile_Mi.ReadOnly = true
                ' Mi, Prefix and Suffix each get 10 characters, so an 11-character suffix is
                ' rejected here while EventSignUps_Suffix would accept it.
                Me.columnEventSignUps_Profile_View_Profile_Mi.MaxLength = 10
                Me.columnEventSignUps_Profile_View_Profile_Prefix.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_Prefix.MaxLength = 10
                Me.columnEventSignUps_Profile_View_Profile_Suffix.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_Suffix.MaxLength = 10
                Me.columnEventSignUps_Profile_View_Profile_Title.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_Title.MaxLength = 50
                Me.columnEventSignUps_Profile_View_Profile_Address1.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_Address1.MaxLength = 150
                Me.columnEventSignUps_Profile_View_Profile_Address2.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_Address2.MaxLength = 150
                Me.columnEventSignUps_Profile_View_Profile_City.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_City.MaxLength = 100
                Me.columnEventSignUps_Profile_View_Profile_State.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_State.MaxLength = 50
                Me.columnEventSignUps_Profile_View_Profile_Zip.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_Zip.MaxLength = 50
                Me.columnEventSignUps_Profile_View_Profile_ZipExt.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_ZipExt.MaxLength = 10
                Me.columnEventSignUps_Profile_View_Profile_County.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_County.MaxLength = 75
                Me.columnEventSignUps_Profile_View_Profile_Country.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_Country.MaxLength = 75
                Me.columnEventSignUps_Profile_View_Profile_WorkPhone.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_WorkPhone.MaxLength = 50
                Me.columnEventSignUps_Profile_View_Profile_PhoneDefault.ReadOnly = true
                ' PhoneDefault gets 20 characters, less than the 50 given to the neighbouring
                ' phone columns. The MC_PhoneDefault column below uses the same 20.
                Me.columnEventSignUps_Profile_View_Profile_PhoneDefault.MaxLength = 20
                Me.columnEventSignUps_Profile_View_Profile_HomePhone.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_HomePhone.MaxLength = 50
                Me.columnEventSignUps_Profile_View_Profile_CellPhone.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_CellPhone.MaxLength = 50
                Me.columnEventSignUps_Profile_View_Profile_Ext.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_Ext.MaxLength = 50
                Me.columnEventSignUps_Profile_View_Profile_Fax.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_Fax.MaxLength = 50
                Me.columnEventSignUps_Profile_View_Profile_Email.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_Email.MaxLength = 150
                Me.columnEventSignUps_Profile_View_Profile_Website.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_Website.MaxLength = 150
                Me.columnEventSignUps_Profile_View_Profile_Member.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_Prospect.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_Employee.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_Vendor.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_ReportName.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_ReportName.MaxLength = 150
                Me.columnEventSignUps_Profile_View_Profile_ASF.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_ASF.MaxLength = 150
                ' EmployeesFT and EmployeesPT receive only ReadOnly, with no MaxLength, because
                ' they hold Decimal values.
                Me.columnEventSignUps_Profile_View_Profile_EmployeesFT.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_EmployeesPT.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_NAICSCode.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_NAICSCode.MaxLength = 20
                Me.columnEventSignUps_Profile_View_Profile_SicCode.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_SicCode.MaxLength = 20
                Me.columnEventSignUps_Profile_View_Profile_Referredby.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_Referredby.MaxLength = 100
                Me.columnEventSignUps_Profile_View_Profile_SalFormal.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_SalFormal.MaxLength = 100
                Me.columnEventSignUps_Profile_View_Profile_SalInformal.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_SalInformal.MaxLength = 100
                Me.columnEventSignUps_Profile_View_Profile_SalMailLabel.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_SalMailLabel.MaxLength = 100
                Me.columnEventSignUps_Profile_View_Profile_Sal4.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_Sal4.MaxLength = 100
                Me.columnEventSignUps_Profile_View_Profile_Sal5.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_Sal5.MaxLength = 100
                Me.columnEventSignUps_Profile_View_Profile_Sal6.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_Sal6.MaxLength = 100
                Me.columnEventSignUps_Profile_View_Profile_Gender.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_Gender.MaxLength = 20
                Me.columnEventSignUps_Profile_View_Profile_SSN.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_SSN.MaxLength = 20
                Me.columnEventSignUps_Profile_View_Profile_TaxID.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_TaxID.MaxLength = 20
                Me.columnEventSignUps_Profile_View_Profile_BirthDate.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_DateCreated.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_DateChanged.ReadOnly = true
                ' Each UC column from UC1 to UC10 gets the same pair of settings: ReadOnly and a
                ' 20-character MaxLength.
                Me.columnEventSignUps_Profile_View_Profile_UC1.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_UC1.MaxLength = 20
                Me.columnEventSignUps_Profile_View_Profile_UC2.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_UC2.MaxLength = 20
                Me.columnEventSignUps_Profile_View_Profile_UC3.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_UC3.MaxLength = 20
                Me.columnEventSignUps_Profile_View_Profile_UC4.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_UC4.MaxLength = 20
                Me.columnEventSignUps_Profile_View_Profile_UC5.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_UC5.MaxLength = 20
                Me.columnEventSignUps_Profile_View_Profile_UC6.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_UC6.MaxLength = 20
                Me.columnEventSignUps_Profile_View_Profile_UC7.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_UC7.MaxLength = 20
                Me.columnEventSignUps_Profile_View_Profile_UC8.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_UC8.MaxLength = 20
                Me.columnEventSignUps_Profile_View_Profile_UC9.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_UC9.MaxLength = 20
                Me.columnEventSignUps_Profile_View_Profile_UC10.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_UC10.MaxLength = 20
                Me.columnEventSignUps_Profile_View_Profile_UserName.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_UserName.MaxLength = 50
                Me.columnEventSignUps_Profile_View_Profile_Password.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_Password.MaxLength = 50
                Me.columnEventSignUps_Profile_View_Profile_PreferedContact.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_PreferedContact.MaxLength = 50
                Me.columnEventSignUps_Profile_View_Profile_Inactive.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_DateInactive.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_CustStatus.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_CustStatus.MaxLength = 50
                Me.columnEventSignUps_Profile_View_Profile_SoldBy.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_AssignedTo.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_BillManually.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_PreferredPaymentMethod.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_PreferredPaymentMethod.MaxLength = 50
                Me.columnEventSignUps_Profile_View_Profile_CreditRating.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_CreditRating.MaxLength = 10
                Me.columnEventSignUps_Profile_View_Profile_DBA.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_DBA.MaxLength = 150
                Me.columnEventSignUps_Profile_View_Profile_NoEmail.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_ImageURL.ReadOnly = true
                ' ImageURL is the only column in the Profile_View_ block given 1073741823. The
                ' other text columns in the block stay at 4000 or below.
                Me.columnEventSignUps_Profile_View_Profile_ImageURL.MaxLength = 1073741823
                Me.columnEventSignUps_Profile_View_Profile_NoFax.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_InheritAddressFrom.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_PreferredEmailType.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_PreferredEmailType.MaxLength = 10
                Me.columnEventSignUps_Profile_View_Profile_InheritPhoneFrom.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_NextContactDate.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_FD_RotateOrder.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_AssignedToUserName.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_AssignedToUserName.MaxLength = 100
                Me.columnEventSignUps_Profile_View_Profile_SoldByUserName.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Profile_SoldByUserName.MaxLength = 100
                ' The MC_ settings mirror their Profile_ counterparts: ReadOnly on each, with 150
                ' for ReportName, Address1, Address2, Email and Website, 100 for names and city,
                ' and 10 for MI, Prefix, Suffix and ZipExt.
                Me.columnEventSignUps_Profile_View_MC_ReportName.ReadOnly = true
                Me.columnEventSignUps_Profile_View_MC_ReportName.MaxLength = 150
                Me.columnEventSignUps_Profile_View_MC_FirstName.ReadOnly = true
                Me.columnEventSignUps_Profile_View_MC_FirstName.MaxLength = 100
                Me.columnEventSignUps_Profile_View_MC_LastName.ReadOnly = true
                Me.columnEventSignUps_Profile_View_MC_LastName.MaxLength = 100
                Me.columnEventSignUps_Profile_View_MC_MI.ReadOnly = true
                Me.columnEventSignUps_Profile_View_MC_MI.MaxLength = 10
                Me.columnEventSignUps_Profile_View_MC_Prefix.ReadOnly = true
                Me.columnEventSignUps_Profile_View_MC_Prefix.MaxLength = 10
                Me.columnEventSignUps_Profile_View_MC_Suffix.ReadOnly = true
                Me.columnEventSignUps_Profile_View_MC_Suffix.MaxLength = 10
                Me.columnEventSignUps_Profile_View_MC_Address1.ReadOnly = true
                Me.columnEventSignUps_Profile_View_MC_Address1.MaxLength = 150
                Me.columnEventSignUps_Profile_View_MC_Address2.ReadOnly = true
                Me.columnEventSignUps_Profile_View_MC_Address2.MaxLength = 150
                Me.columnEventSignUps_Profile_View_MC_City.ReadOnly = true
                Me.columnEventSignUps_Profile_View_MC_City.MaxLength = 100
                Me.columnEventSignUps_Profile_View_MC_State.ReadOnly = true
                Me.columnEventSignUps_Profile_View_MC_State.MaxLength = 50
                Me.columnEventSignUps_Profile_View_MC_Zip.ReadOnly = true
                Me.columnEventSignUps_Profile_View_MC_Zip.MaxLength = 50
                Me.columnEventSignUps_Profile_View_MC_ZipExt.ReadOnly = true
                Me.columnEventSignUps_Profile_View_MC_ZipExt.MaxLength = 10
                Me.columnEventSignUps_Profile_View_MC_County.ReadOnly = true
                Me.columnEventSignUps_Profile_View_MC_County.MaxLength = 75
                Me.columnEventSignUps_Profile_View_MC_Country.ReadOnly = true
                Me.columnEventSignUps_Profile_View_MC_Country.MaxLength = 75
                Me.columnEventSignUps_Profile_View_MC_RelationTitle.ReadOnly = true
                Me.columnEventSignUps_Profile_View_MC_RelationTitle.MaxLength = 100
                Me.columnEventSignUps_Profile_View_MC_PersonalTitle.ReadOnly = true
                Me.columnEventSignUps_Profile_View_MC_PersonalTitle.MaxLength = 50
                Me.columnEventSignUps_Profile_View_MC_WorkPhone.ReadOnly = true
                Me.columnEventSignUps_Profile_View_MC_WorkPhone.MaxLength = 50
                Me.columnEventSignUps_Profile_View_MC_HomePhone.ReadOnly = true
                Me.columnEventSignUps_Profile_View_MC_HomePhone.MaxLength = 50
                Me.columnEventSignUps_Profile_View_MC_CellPhone.ReadOnly = true
                Me.columnEventSignUps_Profile_View_MC_CellPhone.MaxLength = 50
                Me.columnEventSignUps_Profile_View_MC_Ext.ReadOnly = true
                Me.columnEventSignUps_Profile_View_MC_Ext.MaxLength = 50
                Me.columnEventSignUps_Profile_View_MC_Fax.ReadOnly = true
                Me.columnEventSignUps_Profile_View_MC_Fax.MaxLength = 50
                Me.columnEventSignUps_Profile_View_MC_Email.ReadOnly = true
                Me.columnEventSignUps_Profile_View_MC_Email.MaxLength = 150
                Me.columnEventSignUps_Profile_View_MC_Website.ReadOnly = true
                Me.columnEventSignUps_Profile_View_MC_Website.MaxLength = 150
                Me.columnEventSignUps_Profile_View_MC_Member.ReadOnly = true
                Me.columnEventSignUps_Profile_View_MC_Prospect.ReadOnly = true
                Me.columnEventSignUps_Profile_View_MC_PhoneDefault.ReadOnly = true
                Me.columnEventSignUps_Profile_View_MC_PhoneDefault.MaxLength = 20
                ' Each ProfileAddress_ column is read-only. The Mailing and Billing sets get
                ' identical limits, so an address that fits one set fits the other.
                Me.columnEventSignUps_Profile_View_ProfileAddress_MailingAddress1.ReadOnly = true
                Me.columnEventSignUps_Profile_View_ProfileAddress_MailingAddress1.MaxLength = 150
                Me.columnEventSignUps_Profile_View_ProfileAddress_MailingAddress2.ReadOnly = true
                Me.columnEventSignUps_Profile_View_ProfileAddress_MailingAddress2.MaxLength = 150
                Me.columnEventSignUps_Profile_View_ProfileAddress_MailingCity.ReadOnly = true
                Me.columnEventSignUps_Profile_View_ProfileAddress_MailingCity.MaxLength = 100
                Me.columnEventSignUps_Profile_View_ProfileAddress_MailingState.ReadOnly = true
                Me.columnEventSignUps_Profile_View_ProfileAddress_MailingState.MaxLength = 50
                Me.columnEventSignUps_Profile_View_ProfileAddress_MailingZip.ReadOnly = true
                Me.columnEventSignUps_Profile_View_ProfileAddress_MailingZip.MaxLength = 50
                Me.columnEventSignUps_Profile_View_ProfileAddress_MailingZipExt.ReadOnly = true
                Me.columnEventSignUps_Profile_View_ProfileAddress_MailingZipExt.MaxLength = 10
                Me.columnEventSignUps_Profile_View_ProfileAddress_BillingAddress1.ReadOnly = true
                Me.columnEventSignUps_Profile_View_ProfileAddress_BillingAddress1.MaxLength = 150
                Me.columnEventSignUps_Profile_View_ProfileAddress_BillingAddress2.ReadOnly = true
                Me.columnEventSignUps_Profile_View_ProfileAddress_BillingAddress2.MaxLength = 150
                Me.columnEventSignUps_Profile_View_ProfileAddress_BillingCity.ReadOnly = true
                Me.columnEventSignUps_Profile_View_ProfileAddress_BillingCity.MaxLength = 100
                Me.columnEventSignUps_Profile_View_ProfileAddress_BillingState.ReadOnly = true
                Me.columnEventSignUps_Profile_View_ProfileAddress_BillingState.MaxLength = 50
                Me.columnEventSignUps_Profile_View_ProfileAddress_BillingZip.ReadOnly = true
                Me.columnEventSignUps_Profile_View_ProfileAddress_BillingZip.MaxLength = 50
                Me.columnEventSignUps_Profile_View_ProfileAddress_BillingZipExt.ReadOnly = true
                Me.columnEventSignUps_Profile_View_ProfileAddress_BillingZipExt.MaxLength = 10
                ' MemberSince is a Date, so it receives only ReadOnly. MemberSource after it is
                ' capped at 100 characters.
                Me.columnEventSignUps_Profile_View_Member_MemberSince.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Member_MemberSource.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Member_MemberSource.MaxLength = 100
                Me.columnEventSignUps_Profile_View_MemberActivity_LastActivityType.ReadOnly = true
                Me.columnEventSignUps_Profile_View_MemberActivity_LastActivityType.MaxLength = 50
                Me.columnEventSignUps_Profile_View_MemberActivity_LastActivityDate.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Listing_PrimaryListingCategory.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Listing_PrimaryListingCategory.MaxLength = 254
                Me.columnEventSignUps_Profile_View_Listing_PrimaryListingSubCategory.ReadOnly = true
                Me.columnEventSignUps_Profile_View_Listing_PrimaryListingSubCategory.MaxLength = 254
                Me.columnEventSignUps_Profile_View_Listing_PrimaryListingDescr.ReadOnly = true
                ' Listing_PrimaryListingDescr and ProfileNotes_Notes both get 4000 characters, a
                ' limit no other column in the table uses.
                Me.columnEventSignUps_Profile_View_Listing_PrimaryListingDescr.MaxLength = 4000
                Me.columnEventSignUps_Profile_View_ProfileNotes_Notes.ReadOnly = true
                Me.columnEventSignUps_Profile_View_ProfileNotes_Notes.MaxLength = 4000
                ' The EventList_ columns are all set ReadOnly here. Text limits range from 10 for
                ' ZipExt up to Integer.MaxValue for Descr.
                Me.columnEventList_EventId.ReadOnly = true
                Me.columnEventList_EventTime.ReadOnly = true
                Me.columnEventList_EventTime.MaxLength = 50
                Me.columnEventList_EndTime.ReadOnly = true
                Me.columnEventList_EndTime.MaxLength = 50
                Me.columnEventList_EventDate.ReadOnly = true
                Me.columnEventList_EventEndDate.ReadOnly = true
                Me.columnEventList_EventType.ReadOnly = true
                Me.columnEventList_EventType.MaxLength = 100
                Me.columnEventList_Descr.ReadOnly = true
                ' Integer.MaxValue (2147483647) is the largest MaxLength in the table. Any string
                ' a .NET program can hold fits within it.
                Me.columnEventList_Descr.MaxLength = Integer.MaxValue
                Me.columnEventList_DateCreated.ReadOnly = true
                Me.columnEventList_DateChanged.ReadOnly = true
                Me.columnEventList_Location.ReadOnly = true
                ' Location gets 1073741823, the same as MapLink, WeatherLink and
                ' SpecialRegistrationURL below.
                Me.columnEventList_Location.MaxLength = 1073741823
                Me.columnEventList_Phone.ReadOnly = true
                Me.columnEventList_Phone.MaxLength = 50
                Me.columnEventList_Email.ReadOnly = true
                Me.columnEventList_Email.MaxLength = 254
                Me.columnEventList_RelatedWebsite.ReadOnly = true
                Me.columnEventList_RelatedWebsite.MaxLength = 254
                Me.columnEventList_EventName.ReadOnly = true
                Me.columnEventList_EventName.MaxLength = 254
                Me.columnEventList_MaxAttendees.ReadOnly = true
                Me.columnEventList_Address1.ReadOnly = true
                Me.columnEventList_Address1.MaxLength = 150
                Me.columnEventList_Address2.ReadOnly = true
                Me.columnEventList_Address2.MaxLength = 150
                Me.columnEventList_City.ReadOnly = true
                ' EventList_City is capped at 50, while EventSignUps_City allows 254 and
                ' Profile_City and Invoice_BillToCity allow 100. A 60-character city fits those
                ' columns but is rejected here.
                Me.columnEventList_City.MaxLength = 50
                Me.columnEventList_State.ReadOnly = true
                Me.columnEventList_State.MaxLength = 50
                Me.columnEventList_Zip.ReadOnly = true
                Me.columnEventList_Zip.MaxLength = 50
                Me.columnEventList_ZipExt.ReadOnly = true
                Me.columnEventList_ZipExt.MaxLength = 10
                Me.columnEventList_OrgEvent.ReadOnly = true
                Me.columnEventList_IsPublic.ReadOnly = true
                Me.columnEventList_MembersOnly.ReadOnly = true
                Me.columnEventList_Internal.ReadOnly = true
                Me.columnEventList_ProfileID.ReadOnly = true
                Me.columnEventList_Closed.ReadOnly = true
                Me.columnEventList_AssignedTo.ReadOnly = true
                Me.columnEventList_DisableRegistration.ReadOnly = true
                Me.columnEventList_SendQuestionsToEmail.ReadOnly = true
                Me.columnEventList_SendQuestionsToEmail.MaxLength = 150
                Me.columnEventList_SpecialRegistrationURL.ReadOnly = true
                Me.columnEventList_SpecialRegistrationURL.MaxLength = 1073741823
                Me.columnEventList_ProjectID.ReadOnly = true
                Me.columnEventList_FreeEvent.ReadOnly = true
                Me.columnEventList_AcceptAmex.ReadOnly = true
                Me.columnEventList_AcceptMasterCard.ReadOnly = true
                Me.columnEventList_AcceptVisa.ReadOnly = true
                Me.columnEventList_AcceptDiscover.ReadOnly = true
                Me.columnEventList_AcceptBillSignUp.ReadOnly = true
                Me.columnEventList_AcceptPayAtDoor.ReadOnly = true
                Me.columnEventList_MapLink.ReadOnly = true
                Me.columnEventList_MapLink.MaxLength = 1073741823
                Me.columnEventList_WeatherLink.ReadOnly = true
                Me.columnEventList_WeatherLink.MaxLength = 1073741823
                Me.columnEventList_EntityID.ReadOnly = true
                ' Each InvoiceLineItem_ column is read-only. Its numeric and Date columns get no
                ' MaxLength; only Item, Descr, Options and ChangedBy are limited.
                Me.columnInvoiceLineItem_LineItemID.ReadOnly = true
                Me.columnInvoiceLineItem_InvoiceNum.ReadOnly = true
                Me.columnInvoiceLineItem_Item.ReadOnly = true
                Me.columnInvoiceLineItem_Item.MaxLength = 254
                Me.columnInvoiceLineItem_ItemNum.ReadOnly = true
                Me.columnInvoiceLineItem_UnitPrice.ReadOnly = true
                Me.columnInvoiceLineItem_Quantity.ReadOnly = true
                Me.columnInvoiceLineItem_BasePrice.ReadOnly = true
                Me.columnInvoiceLineItem_FlatFee.ReadOnly = true
                Me.columnInvoiceLineItem_Descr.ReadOnly = true
                ' Descr and Options each get 500 characters, while Item is capped at 254.
                Me.columnInvoiceLineItem_Descr.MaxLength = 500
                Me.columnInvoiceLineItem_Amount.ReadOnly = true
                Me.columnInvoiceLineItem_Taxable.ReadOnly = true
                Me.columnInvoiceLineItem_Options.ReadOnly = true
                Me.columnInvoiceLineItem_Options.MaxLength = 500
                Me.columnInvoiceLineItem_DateCreated.ReadOnly = true
                Me.columnInvoiceLineItem_DateChanged.ReadOnly = true
                Me.columnInvoiceLineItem_ChangedBy.ReadOnly = true
                ' InvoiceLineItem_ChangedBy allows 254 characters, but Invoice_ChangedBy allows
                ' only 50. The same text can fit one and be refused by the other.
                Me.columnInvoiceLineItem_ChangedBy.MaxLength = 254
                Me.columnInvoiceLineItem_SoldBy.ReadOnly = true
                Me.columnInvoiceLineItem_ApplyDate.ReadOnly = true
                Me.columnInvoiceLineItem_ServicePeriod_StartPeriod.ReadOnly = true
                Me.columnInvoiceLineItem_ServicePeriod_EndPeriod.ReadOnly = true
                Me.columnInvoiceLineItem_CommissionPercent.ReadOnly = true
                Me.columnInvoiceLineItem_CommissionAmount.ReadOnly = true
                Me.columnInvoiceLineItem_EventSignUpID.ReadOnly = true
                Me.columnInvoiceLineItem_BillingID.ReadOnly = true
                Me.columnInvoiceLineItem_PledgeID.ReadOnly = true
                ' The six unprefixed amount columns are all Double. Each receives only ReadOnly,
                ' with no expression or MaxLength.
                Me.columnPaymentAmount.ReadOnly = true
                Me.columnLineItemAdjustmentAmount.ReadOnly = true
                Me.columnPaymentAdjustmentAmount.ReadOnly = true
                Me.columnAdjustedLineItemAmount.ReadOnly = true
                Me.columnAdjustedPaymentAmount.ReadOnly = true
                Me.columnAdjustedAmountDue.ReadOnly = true
                ' Each Invoice_ column is read-only here, with MaxLength only on its string
                ' columns.
                Me.columnInvoice_InvoiceNum.ReadOnly = true
                Me.columnInvoice_InvoiceDate.ReadOnly = true
                Me.columnInvoice_AmountPaid.ReadOnly = true
                Me.columnInvoice_ProfileID.ReadOnly = true
                Me.columnInvoice_BillToName.ReadOnly = true
                Me.columnInvoice_BillToName.MaxLength = 150
                Me.columnInvoice_BillToAddress1.ReadOnly = true
                Me.columnInvoice_BillToAddress1.MaxLength = 150
                Me.columnInvoice_BillToAddress2.ReadOnly = true
                Me.columnInvoice_BillToAddress2.MaxLength = 150
                Me.columnInvoice_BillToCity.ReadOnly = true
                Me.columnInvoice_BillToCity.MaxLength = 100
                Me.columnInvoice_BillToState.ReadOnly = true
                Me.columnInvoice_BillToState.MaxLength = 50
                Me.columnInvoice_BillToZip.ReadOnly = true
                Me.columnInvoice_BillToZip.MaxLength = 50
                Me.columnInvoice_BillToZipExt.ReadOnly = true
                Me.columnInvoice_BillToZipExt.MaxLength = 10
                Me.columnInvoice_ShipToName.ReadOnly = true
                Me.columnInvoice_ShipToName.MaxLength = 150
                Me.columnInvoice_ShipToAddress1.ReadOnly = true
                Me.columnInvoice_ShipToAddress1.MaxLength = 150
                Me.columnInvoice_ShipToAddress2.ReadOnly = true
                Me.columnInvoice_ShipToAddress2.MaxLength = 150
                Me.columnInvoice_ShipToCity.ReadOnly = true
                Me.columnInvoice_ShipToCity.MaxLength = 100
                Me.columnInvoice_ShipToState.ReadOnly = true
                Me.columnInvoice_ShipToState.MaxLength = 50
                Me.columnInvoice_ShipToZip.ReadOnly = true
                Me.columnInvoice_ShipToZip.MaxLength = 50
                Me.columnInvoice_ShipToZipExt.ReadOnly = true
                Me.columnInvoice_ShipToZipExt.MaxLength = 10
                Me.columnInvoice_Attention.ReadOnly = true
                Me.columnInvoice_Attention.MaxLength = 100
                Me.columnInvoice_DateDue.ReadOnly = true
                Me.columnInvoice_Terms.ReadOnly = true
                Me.columnInvoice_Terms.MaxLength = 50
                Me.columnInvoice_PO.ReadOnly = true
                Me.columnInvoice_PO.MaxLength = 50
                Me.columnInvoice_Rep.ReadOnly = true
                Me.columnInvoice_Rep.MaxLength = 50
                Me.columnInvoice_ShipVia.ReadOnly = true
                Me.columnInvoice_ShipVia.MaxLength = 50
                Me.columnInvoice_DiscountType.ReadOnly = true
                Me.columnInvoice_DiscountType.MaxLength = 50
                Me.columnInvoice_DiscountAmount.ReadOnly = true
                Me.columnInvoice_TaxType.ReadOnly = true
                Me.columnInvoice_TaxType.MaxLength = 50
                Me.columnInvoice_TaxAmount.ReadOnly = true
                Me.columnInvoice_ShippingCost.ReadOnly = true
                Me.columnInvoice_TotalCost.ReadOnly = true
                Me.columnInvoice_ReferenceNum.ReadOnly = true
                Me.columnInvoice_ReferenceNum.MaxLength = 50
                Me.columnInvoice_Memo.ReadOnly = true
                ' Memo and CustComments each get 2000 characters, the largest limits in the
                ' Invoice_ block.
                Me.columnInvoice_Memo.MaxLength = 2000
                Me.columnInvoice_CustComments.ReadOnly = true
                Me.columnInvoice_CustComments.MaxLength = 2000
                Me.columnInvoice_DateCreated.ReadOnly = true
                Me.columnInvoice_DateChanged.ReadOnly = true
                Me.columnInvoice_ChangedBy.ReadOnly = true
                Me.columnInvoice_ChangedBy.MaxLength = 50
                Me.columnInvoice_Posted.ReadOnly = true
                Me.columnInvoice_DatePosted.ReadOnly = true
                Me.columnInvoice_Batch_Creation.ReadOnly = true
                Me.columnInvoice_Batch_Creation.MaxLength = 50
                Me.columnInvoice_Batch_Posting.ReadOnly = true
                Me.columnInvoice_Batch_Posting.MaxLength = 50
                Me.columnInvoice_InvoiceSent.ReadOnly = true
                Me.columnInvoice_DateSent.ReadOnly = true
                Me.columnInvoice_SentBy.ReadOnly = true
                Me.columnInvoice_SentBy.MaxLength = 50
                Me.columnInvoice_CollectionRep.ReadOnly = true
                ' The InvoiceLineItem_RevenueItems_ settings give 100 to ItemName, 254 to Descr,
                ' 50 to the three account columns and 10 to NormalBalance. The
                ' EventPrice_RevenueItem_ block repeats them.
                Me.columnInvoiceLineItem_RevenueItems_ItemNum.ReadOnly = true
                Me.columnInvoiceLineItem_RevenueItems_ItemName.ReadOnly = true
                Me.columnInvoiceLineItem_RevenueItems_ItemName.MaxLength = 100
                Me.columnInvoiceLineItem_RevenueItems_Descr.ReadOnly = true
                Me.columnInvoiceLineItem_RevenueItems_Descr.MaxLength = 254
                Me.columnInvoiceLineItem_RevenueItems_UnitPrice.ReadOnly = true
                Me.columnInvoiceLineItem_RevenueItems_Taxable.ReadOnly = true
                Me.columnInvoiceLineItem_RevenueItems_BasePrice.ReadOnly = true
                Me.columnInvoiceLineItem_RevenueItems_FlatFee.ReadOnly = true
                Me.columnInvoiceLineItem_RevenueItems_GLAccountNum.ReadOnly = true
                Me.columnInvoiceLineItem_RevenueItems_GLAccountNum.MaxLength = 50
                Me.columnInvoiceLineItem_RevenueItems_NormalBalance.ReadOnly = true
                Me.columnInvoiceLineItem_RevenueItems_NormalBalance.MaxLength = 10
                Me.columnInvoiceLineItem_RevenueItems_DuesType.ReadOnly = true
                Me.columnInvoiceLineItem_RevenueItems_DateCreated.ReadOnly = true
                Me.columnInvoiceLineItem_RevenueItems_DateChanged.ReadOnly = true
                Me.columnInvoiceLineItem_RevenueItems_DeferredRevenue.ReadOnly = true
                Me.columnInvoiceLineItem_RevenueItems_DebitAccount.ReadOnly = true
                Me.columnInvoiceLineItem_RevenueItems_DebitAccount.MaxLength = 50
                Me.columnInvoiceLineItem_RevenueItems_CreditAccount.ReadOnly = true
                Me.columnInvoiceLineItem_RevenueItems_CreditAccount.MaxLength = 50
                Me.columnInvoiceLineItem_RevenueItems_CashBasis.ReadOnly = true
                Me.columnInvoiceLineItem_RevenueItems_TaxType.ReadOnly = true
                Me.columnInvoiceLineItem_RevenueItems_TaxPercent.ReadOnly = true
                Me.columnInvoiceLineItem_RevenueItems_TaxFlatAmount.ReadOnly = true
                Me.columnInvoiceLineItem_RevenueItems_Inactive.ReadOnly = true
                Me.columnInvoiceLineItem_RevenueItems_Pledge.ReadOnly = true
                ' Each EventPrice_ column is read-only. Descr is its only string column and takes
                ' 254 characters.
                Me.columnEventPrice_EventPriceID.ReadOnly = true
                Me.columnEventPrice_EventID.ReadOnly = true
                Me.columnEventPrice_DateCreated.ReadOnly = true
                Me.columnEventPrice_DateChanged.ReadOnly = true
                Me.columnEventPrice_ItemNum.ReadOnly = true
                Me.columnEventPrice_UnitPrice.ReadOnly = true
                Me.columnEventPrice_BasePrice.ReadOnly = true
                Me.columnEventPrice_FlatFee.ReadOnly = true
                Me.columnEventPrice_Descr.ReadOnly = true
                ' EventPrice_Descr gets 254 characters, while InvoiceLineItem_Descr allows 500.
                Me.columnEventPrice_Descr.MaxLength = 254
                Me.columnEventPrice_AttendeesForItem.ReadOnly = true
                Me.columnEventPrice_Taxable.ReadOnly = true
                Me.columnEventPrice_IsPublic.ReadOnly = true
                Me.columnEventPrice_IsSponsorShip.ReadOnly = true
                Me.columnEventPrice_MaxItemsAvail.ReadOnly = true
                Me.columnEventPrice_InvoiceDateDue.ReadOnly = true
                ' The EventPrice_RevenueItem_ settings repeat the InvoiceLineItem_RevenueItems_
                ' ones one for one, including 100 for ItemName and 10 for NormalBalance.
                Me.columnEventPrice_RevenueItem_ItemNum.ReadOnly = true
                Me.columnEventPrice_RevenueItem_ItemName.ReadOnly = true
                Me.columnEventPrice_RevenueItem_ItemName.MaxLength = 100
                Me.columnEventPrice_RevenueItem_Descr.ReadOnly = true
                Me.columnEventPrice_RevenueItem_Descr.MaxLength = 254
                Me.columnEventPrice_RevenueItem_UnitPrice.ReadOnly = true
                Me.columnEventPrice_RevenueItem_Taxable.ReadOnly = true
                Me.columnEventPrice_RevenueItem_BasePrice.ReadOnly = true
                Me.columnEventPrice_RevenueItem_FlatFee.ReadOnly = true
                Me.columnEventPrice_RevenueItem_GLAccountNum.ReadOnly = true
                Me.columnEventPrice_RevenueItem_GLAccountNum.MaxLength = 50
                Me.columnEventPrice_RevenueItem_NormalBalance.ReadOnly = true
                Me.columnEventPrice_RevenueItem_NormalBalance.MaxLength = 10
                Me.columnEventPrice_RevenueItem_DuesType.ReadOnly = true
                Me.columnEventPrice_RevenueItem_DateCreated.ReadOnly = true
                Me.columnEventPrice_RevenueItem_DateChanged.ReadOnly = true
                Me.columnEventPrice_RevenueItem_DeferredRevenue.ReadOnly = true
                Me.columnEventPrice_RevenueItem_DebitAccount.ReadOnly = true
                Me.columnEventPrice_RevenueItem_DebitAccount.MaxLength = 50
                Me.columnEventPrice_RevenueItem_CreditAccount.ReadOnly = true
                Me.columnEventPrice_RevenueItem_CreditAccount.MaxLength = 50
                Me.columnEventPrice_RevenueItem_CashBasis.ReadOnly = true
                Me.columnEventPrice_RevenueItem_TaxType.ReadOnly = true
                Me.columnEventPrice_RevenueItem_TaxPercent.ReadOnly = true
                Me.columnEventPrice_RevenueItem_TaxFlatAmount.ReadOnly = true
                Me.columnEventPrice_RevenueItem_Inactive.ReadOnly = true
                Me.columnEventPrice_RevenueItem_Pledge.ReadOnly = true
                ' EventTypes_EventType is capped at 50 characters and EventTypes_Descr at 254.
                ' Both are read-only, as are the date and IsPublic columns that follow.
                Me.columnEventTypes_EventType.ReadOnly = true
                Me.columnEventTypes_EventType.MaxLength = 50
                Me.columnEventTypes_Descr.ReadOnly = true
                Me.columnEventTypes_Descr.MaxLength = 254
                Me.columnEventTypes_DateCreated.ReadOnly = true
                Me.columnEventTypes_DateChanged.ReadOnly = true
                ' After this last setting, the table holds 351 columns and one constraint, the
                ' primary key. The only writable columns are the sign-up's own, from ordinal 1 to
                ' 46. A column added above needs its own ReadOnly or MaxLength line in this
                ' section if it is to follow the same rules.
                Me.columnEventTypes_IsPublic.ReadOnly = true
            End Sub
            
        End Class
        
    End Class
    
End Namespace
