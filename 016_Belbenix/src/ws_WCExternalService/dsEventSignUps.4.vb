' Typed accessors on EventSignUpsRow let callers read and write the profile columns of the
' EventSignUps table as Date, String, Boolean and Integer instead of Object. Every property
' follows one path. The getter indexes the row by a column object taken from the tableEventSignUps
' field, converts the boxed cell with CType, and rewraps an InvalidCastException as a
' StrongTypingException that names the column. The setter writes the value back through the same
' indexer. The properties share only the row's storage and that field, no call order is needed
' between them, and a caller must rule out DBNull before reading because no getter returns a
' default.
Namespace ws_WCExternalService

    Partial Public Class dsEventSignUps
        Inherits Global.System.Data.DataSet

        Partial Public Class EventSignUpsRow
            Inherits Global.System.Data.DataRow

            ''' <summary>
            ''' Converts the stored cell to Date with CType. A DBNull cell has no Date form, so the
            ''' cast throws InvalidCastException, and the Catch below rewraps it. For example, a row
            ''' whose creation cell holds DBNull.Value makes this getter throw
            ''' StrongTypingException; it does not return Date.MinValue.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
            Public Property EventSignUps_Profile_View_Profile_DateCreated() As Date
                Get
                    Try
                        ' Indexing by the DataColumn object avoids the name lookup that a string
                        ' index would need. On a deleted row the indexer throws
                        ' DeletedRowInaccessibleException before CType runs, and because the Catch
                        ' only filters InvalidCastException, that error reaches the caller
                        ' unwrapped.
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_DateCreatedColumn), Date)
                    Catch e As Global.System.InvalidCastException
                        ' The original InvalidCastException travels as the inner exception, so the
                        ' real conversion error stays visible. StrongTypingException derives from
                        ' DataException, so callers that catch only InvalidCastException will not
                        ' see this failure.
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_DateCreated' in table" & _
                                " 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set(ByVal value As Date)
                    ' Writing through the DataRow indexer feeds the row's change tracking. An
                    ' Unchanged row becomes Modified, and inside BeginEdit the value stays
                    ' proposed until EndEdit. A Date parameter cannot carry DBNull, so this setter
                    ' cannot clear the column, and passing Nothing stores Date.MinValue.
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_DateCreatedColumn) = value
                End Set
            End Property

            ''' <summary>
            ''' Uses the same Date conversion as the creation date. A stored Date comes back
            ''' unchanged, while DBNull ends in StrongTypingException. Code that only needs to know
            ''' whether a value exists should compare the raw cell with DBNull.Value first rather
            ''' than rely on this exception.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
            Public Property EventSignUps_Profile_View_Profile_DateChanged() As Date
                Get
                    Try
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_DateChangedColumn), Date)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_DateChanged' in table " & _
                                "'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set(ByVal value As Date)
                    ' Handlers on the table's ColumnChanging and ColumnChanged events run during
                    ' this assignment. If one of them throws, the exception comes out of this
                    ' setter.
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_DateChangedColumn) = value
                End Set
            End Property

            ''' <summary>
            ''' CType from Object to String goes through Visual Basic's runtime conversion, so a
            ''' stored String returns as it is. A DBNull cell fails that conversion and surfaces as
            ''' StrongTypingException, which means an empty column is never read back as an empty
            ''' string.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
            Public Property EventSignUps_Profile_View_Profile_UC1() As String
                Get
                    Try
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_UC1Column), String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_UC1' in table 'EventSign" & _
                                "Ups' is DBNull.", e)
                    End Try
                End Get
                Set(ByVal value As String)
                    ' The String is stored as given. Nothing is a legal argument here, and what
                    ' the row then holds is decided by the DataRow indexer, not by this setter.
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_UC1Column) = value
                End Set
            End Property

            ''' <summary>
            ''' UC1 through UC10 are ten String columns with identical accessors; only the column
            ''' object and the message text differ. A change to how one of them reads or writes has
            ''' to be repeated in each of the ten to keep them consistent.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
            Public Property EventSignUps_Profile_View_Profile_UC2() As String
                Get
                    Try
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_UC2Column), String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_UC2' in table 'EventSign" & _
                                "Ups' is DBNull.", e)
                    End Try
                End Get
                Set(ByVal value As String)
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_UC2Column) = value
                End Set
            End Property

            ''' <summary>
            ''' The message is split into two literals only for line length. Joined, they name the
            ''' column and the EventSignUps table in one sentence.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
            Public Property EventSignUps_Profile_View_Profile_UC3() As String
                Get
                    Try
                        ' The getter keeps no cached copy. Each read goes back to the row, so a
                        ' value written through the raw indexer or through another reference to
                        ' the same row appears on the next read.
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_UC3Column), String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_UC3' in table 'EventSign" & _
                                "Ups' is DBNull.", e)
                    End Try
                End Get
                Set(ByVal value As String)
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_UC3Column) = value
                End Set
            End Property

            ''' <summary>
            ''' Only InvalidCastException is rewrapped. An error from the indexer itself passes
            ''' through unchanged, for example an ArgumentException when the column object belongs
            ''' to a different table.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
            Public Property EventSignUps_Profile_View_Profile_UC4() As String
                Get
                    Try
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_UC4Column), String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_UC4' in table 'EventSign" & _
                                "Ups' is DBNull.", e)
                    End Try
                End Get
                Set(ByVal value As String)
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_UC4Column) = value
                End Set
            End Property

            ''' <summary>
            ''' An empty or whitespace string is an ordinary value and is returned unchanged. Only a
            ''' cell that cannot convert to String triggers the rewrap.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
            Public Property EventSignUps_Profile_View_Profile_UC5() As String
                Get
                    Try
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_UC5Column), String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_UC5' in table 'EventSign" & _
                                "Ups' is DBNull.", e)
                    End Try
                End Get
                Set(ByVal value As String)
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_UC5Column) = value
                End Set
            End Property

            ''' <summary>
            ''' Take a cell holding "abc": the getter returns "abc". After the cell is set to
            ''' DBNull.Value through the raw indexer, the same call throws StrongTypingException,
            ''' with the column name in its message.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
            Public Property EventSignUps_Profile_View_Profile_UC6() As String
                Get
                    Try
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_UC6Column), String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_UC6' in table 'EventSign" & _
                                "Ups' is DBNull.", e)
                    End Try
                End Get
                Set(ByVal value As String)
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_UC6Column) = value
                End Set
            End Property

            ''' <summary>
            ''' DebuggerNonUserCode makes the debugger step over this accessor when Just My Code is
            ''' on. A StrongTypingException raised here then shows up at the calling line, and the
            ''' inner exception still records the failed cast.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
            Public Property EventSignUps_Profile_View_Profile_UC7() As String
                Get
                    Try
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_UC7Column), String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_UC7' in table 'EventSign" & _
                                "Ups' is DBNull.", e)
                    End Try
                End Get
                Set(ByVal value As String)
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_UC7Column) = value
                End Set
            End Property

            ''' <summary>
            ''' The setter does no trimming or length check of its own. Any limit comes from the
            ''' DataColumn definition and is enforced by the indexer when it stores the value.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
            Public Property EventSignUps_Profile_View_Profile_UC8() As String
                Get
                    Try
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_UC8Column), String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_UC8' in table 'EventSign" & _
                                "Ups' is DBNull.", e)
                    End Try
                End Get
                Set(ByVal value As String)
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_UC8Column) = value
                End Set
            End Property

            ''' <summary>
            ''' Reading and writing are independent. Nothing ties a read to a later write, so a
            ''' read-modify-write from two places on the same row keeps whichever assignment runs
            ''' last.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
            Public Property EventSignUps_Profile_View_Profile_UC9() As String
                Get
                    Try
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_UC9Column), String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_UC9' in table 'EventSign" & _
                                "Ups' is DBNull.", e)
                    End Try
                End Get
                Set(ByVal value As String)
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_UC9Column) = value
                End Set
            End Property

            ''' <summary>
            ''' This is the last of the ten UC columns. Its message literal breaks at a different
            ''' point because the column name is one character longer, and the joined text follows
            ''' the same pattern as the other nine.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
            Public Property EventSignUps_Profile_View_Profile_UC10() As String
                Get
                    Try
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_UC10Column), String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_UC10' in table 'EventSig" & _
                                "nUps' is DBNull.", e)
                    End Try
                End Get
                Set(ByVal value As String)
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_UC10Column) = value
                End Set
            End Property

            ''' <summary>
            ''' Same DBNull rule as the other String accessors. A caller looking up or comparing
            ''' this value must check the raw cell for DBNull first, since the getter cannot report
            ''' a missing value as Nothing.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
            Public Property EventSignUps_Profile_View_Profile_UserName() As String
                Get
                    Try
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_UserNameColumn), String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_UserName' in table 'Event" & _
                                "SignUps' is DBNull.", e)
                    End Try
                End Get
                Set(ByVal value As String)
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_UserNameColumn) = value
                End Set
            End Property

            ''' <summary>
            ''' Returns and stores the text exactly as the row holds it. The accessor applies no
            ''' transformation in either direction, so callers get whatever form the column holds.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
            Public Property EventSignUps_Profile_View_Profile_Password() As String
                Get
                    Try
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_PasswordColumn), String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_Password' in table 'Event" & _
                                "SignUps' is DBNull.", e)
                    End Try
                End Get
                Set(ByVal value As String)
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_PasswordColumn) = value
                End Set
            End Property

            ''' <summary>
            ''' Any string is accepted. Neither the getter nor the setter checks the value against a
            ''' fixed set, so callers that need one must validate it themselves.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
            Public Property EventSignUps_Profile_View_Profile_PreferedContact() As String
                Get
                    Try
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_PreferedContactColumn), String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_PreferedContact' in table" & _
                                " 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set(ByVal value As String)
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_PreferedContactColumn) = value
                End Set
            End Property

            ''' <summary>
            ''' A stored True or False comes back as it is. DBNull does not become False: it fails
            ''' the cast and is rethrown as StrongTypingException, so an unset flag is a separate
            ''' state from False and must be tested for on the raw cell.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
            Public Property EventSignUps_Profile_View_Profile_Inactive() As Boolean
                Get
                    Try
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_InactiveColumn), Boolean)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_Inactive' in table 'Event" & _
                                "SignUps' is DBNull.", e)
                    End Try
                End Get
                Set(ByVal value As Boolean)
                    ' A Boolean parameter cannot hold DBNull, and Nothing converts to False, so
                    ' this setter can only store True or False and never clears the flag.
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_InactiveColumn) = value
                End Set
            End Property

            ''' <summary>
            ''' Date accessor that sits next to the Boolean flag above, but the code does not link
            ''' them. Setting one neither sets nor clears the other, and each must be checked for
            ''' DBNull on its own.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
            Public Property EventSignUps_Profile_View_Profile_DateInactive() As Date
                Get
                    Try
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_DateInactiveColumn), Date)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_DateInactive' in table 'E" & _
                                "ventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set(ByVal value As Date)
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_DateInactiveColumn) = value
                End Set
            End Property

            ''' <summary>
            ''' Plain String accessor. A status value is stored and returned as text with no check
            ''' against known values, and a DBNull cell throws instead of returning an empty status.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
            Public Property EventSignUps_Profile_View_Profile_CustStatus() As String
                Get
                    Try
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_CustStatusColumn), String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_CustStatus' in table 'Eve" & _
                                "ntSignUps' is DBNull.", e)
                    End Try
                End Get
                Set(ByVal value As String)
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_CustStatusColumn) = value
                End Set
            End Property

            ''' <summary>
            ''' CType from Object to Integer runs Visual Basic's runtime numeric conversion, so a
            ''' boxed 42 returns 42. DBNull has no integer form and ends in StrongTypingException,
            ''' not 0.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
            Public Property EventSignUps_Profile_View_Profile_SoldBy() As Integer
                Get
                    Try
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_SoldByColumn), Integer)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_SoldBy' in table 'EventSig" & _
                                "nUps' is DBNull.", e)
                    End Try
                End Get
                Set(ByVal value As Integer)
                    ' Passing Nothing for an Integer stores 0. A later reader cannot tell that 0
                    ' apart from one written on purpose.
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_SoldByColumn) = value
                End Set
            End Property

            ''' <summary>
            ''' Follows the same Integer path as the previous column, and the two are read and
            ''' written independently. Nothing in either accessor checks that the stored number
            ''' refers to an existing record.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
            Public Property EventSignUps_Profile_View_Profile_AssignedTo() As Integer
                Get
                    Try
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_AssignedToColumn), Integer)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_AssignedTo' in table 'Eve" & _
                                "ntSignUps' is DBNull.", e)
                    End Try
                End Get
                Set(ByVal value As Integer)
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_AssignedToColumn) = value
                End Set
            End Property

            ''' <summary>
            ''' Boolean accessor with the same rule as the other flags: True or False round-trips,
            ''' and DBNull throws StrongTypingException rather than being read as False.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
            Public Property EventSignUps_Profile_View_Profile_BillManually() As Boolean
                Get
                    Try
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_BillManuallyColumn), Boolean)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_BillManually' in table 'Ev" & _
                                "entSignUps' is DBNull.", e)
                    End Try
                End Get
                Set(ByVal value As Boolean)
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_BillManuallyColumn) = value
                End Set
            End Property

            ''' <summary>
            ''' The value is held as text and not mapped to any enumeration, so a misspelled value
            ''' is stored without complaint. Only a DBNull cell makes the getter throw.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
            Public Property EventSignUps_Profile_View_Profile_PreferredPaymentMethod() As String
                Get
                    Try
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_PreferredPaymentMethodColumn), String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_PreferredPaymentMethod' i" & _
                                "n table 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set(ByVal value As String)
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_PreferredPaymentMethodColumn) = value
                End Set
            End Property

            ''' <summary>
            ''' Held as text, so any ordering or comparison a caller makes on it is string-based.
            ''' For example, "10" sorts before "9". The getter does no numeric conversion.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
            Public Property EventSignUps_Profile_View_Profile_CreditRating() As String
                Get
                    Try
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_CreditRatingColumn), String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_CreditRating' in table 'E" & _
                                "ventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set(ByVal value As String)
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_CreditRatingColumn) = value
                End Set
            End Property

            ''' <summary>
            ''' String accessor like the others. It does no trimming or case change, so two rows
            ''' whose values differ only in spacing or case compare as different.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
            Public Property EventSignUps_Profile_View_Profile_DBA() As String
                Get
                    Try
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_DBAColumn), String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_DBA' in table 'EventSignUp" & _
                                "s' is DBNull.", e)
                    End Try
                End Get
                Set(ByVal value As String)
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_DBAColumn) = value
                End Set
            End Property

            ''' <summary>
            ''' Boolean flag. As with the other flags, DBNull is not read as False, so callers that
            ''' treat a missing value as False must catch StrongTypingException or check the raw
            ''' cell first.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
            Public Property EventSignUps_Profile_View_Profile_NoEmail() As Boolean
                Get
                    Try
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_NoEmailColumn), Boolean)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_NoEmail' in table 'EventSig" & _
                                "nUps' is DBNull.", e)
                    End Try
                End Get
                Set(ByVal value As Boolean)
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_NoEmailColumn) = value
                End Set
            End Property

            ''' <summary>
            ''' Stored as a plain String. The getter neither parses it as a URI nor checks that it
            ''' is well formed, so callers building links from it must validate it themselves.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
            Public Property EventSignUps_Profile_View_Profile_ImageURL() As String
                Get
                    Try
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_ImageURLColumn), String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_ImageURL' in table 'EventS" & _
                                "ignUps' is DBNull.", e)
                    End Try
                End Get
                Set(ByVal value As String)
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_ImageURLColumn) = value
                End Set
            End Property

            ''' <summary>
            ''' Another independent Boolean flag. Writing it leaves every other column untouched,
            ''' and it follows the same DBNull rule as the rest.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
            Public Property EventSignUps_Profile_View_Profile_NoFax() As Boolean
                Get
                    Try
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_NoFaxColumn), Boolean)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_NoFax' in table 'EventSign" & _
                                "Ups' is DBNull.", e)
                    End Try
                End Get
                Set(ByVal value As Boolean)
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_NoFaxColumn) = value
                End Set
            End Property

            ''' <summary>
            ''' An Integer cell read through the runtime conversion. A stored number returns as it
            ''' is, and a DBNull cell throws StrongTypingException, so a missing value never reads
            ''' as 0.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
            Public Property EventSignUps_Profile_View_Profile_InheritAddressFrom() As Integer
                Get
                    Try
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_InheritAddressFromColumn), Integer)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_InheritAddressFrom' in ta" & _
                                "ble 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set(ByVal value As Integer)
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_InheritAddressFromColumn) = value
                End Set
            End Property

            ''' <summary>
            ''' Text column with no validation in either direction. A value written here is stored
            ''' exactly as passed, apart from what the indexer and column definition enforce.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
            Public Property EventSignUps_Profile_View_Profile_PreferredEmailType() As String
                Get
                    Try
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_PreferredEmailTypeColumn), String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_PreferredEmailType' in tab" & _
                                "le 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set(ByVal value As String)
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_PreferredEmailTypeColumn) = value
                End Set
            End Property

            ''' <summary>
            ''' Integer accessor with the same rules as the address column. The two are separate
            ''' columns and do not affect each other when set.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
            Public Property EventSignUps_Profile_View_Profile_InheritPhoneFrom() As Integer
                Get
                    Try
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_InheritPhoneFromColumn), Integer)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_InheritPhoneFrom' in tabl" & _
                                "e 'EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set(ByVal value As Integer)
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_InheritPhoneFromColumn) = value
                End Set
            End Property

            ''' <summary>
            ''' Date accessor. A row with no value here makes the getter throw
            ''' StrongTypingException, and there is no fallback date. Callers scheduling from this
            ''' value must check the raw cell for DBNull before reading.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
            Public Property EventSignUps_Profile_View_Profile_NextContactDate() As Date
                Get
                    Try
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_NextContactDateColumn), Date)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_NextContactDate' in table '" & _
                                "EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set(ByVal value As Date)
                    ' Writing Nothing stores Date.MinValue, not DBNull. A reader that checks only
                    ' for DBNull will treat that as a real date.
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_NextContactDateColumn) = value
                End Set
            End Property

            ''' <summary>
            ''' Last accessor of the class, with the same Integer conversion. A boxed 3 reads back
            ''' as 3, and a DBNull cell throws StrongTypingException naming this column.
            ''' </summary>
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")> _
            Public Property EventSignUps_Profile_View_Profile_FD_RotateOrder() As Integer
                Get
                    Try
                        Return CType(Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_FD_RotateOrderColumn), Integer)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'EventSignUps_Profile_View_Profile_FD_RotateOrder' in table '" & _
                                "EventSignUps' is DBNull.", e)
                    End Try
                End Get
                Set(ByVal value As Integer)
                    ' The indexer stores the Integer as given. If other code needs these values to
                    ' form a sequence without gaps or repeats, it must check that itself, because
                    ' this setter does not.
                    Me(Me.tableEventSignUps.EventSignUps_Profile_View_Profile_FD_RotateOrderColumn) = value
                End Set
            End Property

        End Class

    End Class

End Namespace
