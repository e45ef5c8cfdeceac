' Turns one web form response, stored as several WebInput rows that share a ResponseID with one
' answer per row, into profiles, addresses, relations, listings, affiliations, custom fields, an
' invoice and payments. It also approves, activates, edits, deletes and pivots those rows. The
' create process loads the response into a DataTable and fills two profile objects and their
' addresses row by row. It then asks the user through message boxes whether to link existing
' profiles, and saves through the caller's connection and transaction. The profile and address
' fields are shared instance state, so every later step attaches to the IDs that the profile step
' stored.
Imports WC_WindowsFormApplication_DataLayer.Belbenix_Data

Public Class IG_WebInput
    ''' <summary>
    ''' Set to True when a save step fails or when the user cancels the process. Nothing in this
    ''' class sets it back to False after construction.
    ''' </summary>
    Dim mbol_errorDuringProcess As Object = False
    ''' <summary>
    ''' Profiles 1 and 2 are the two profiles that one response can produce, and a row's
    ''' ProfileIndicator (1, 2 or a list such as 1,2) decides which one the row feeds. These objects
    ''' live as long as the instance and are replaced only in the cancel path. A second run on the
    ''' same instance therefore starts from whatever the first run left, including a ProfileID
    ''' picked in a dialog.
    ''' </summary>
    Dim mobj_Profile1 As New SharedClasses.IG_Profile
    Dim mobj_Profile2 As New SharedClasses.IG_Profile
    ''' <summary>
    ''' Mailing and billing address objects for each profile. Their type ID and name are stamped in
    ''' CreateProfileObjectsFromWebContentDataTable, and their fields come from MAILING* and
    ''' BILLING* rows. Each is saved only when its Address1 is non-empty. Unlike the profiles, they
    ''' are not replaced in the cancel path.
    ''' </summary>
    Dim mobj_ProfileMailingAddress1 As New SharedClasses.IG_ProfileAddress
    Dim mobj_ProfileBillingAddress1 As New SharedClasses.IG_ProfileAddress
    Dim mobj_ProfileMailingAddress2 As New SharedClasses.IG_ProfileAddress
    Dim mobj_ProfileBillingAddress2 As New SharedClasses.IG_ProfileAddress

    Public Sub New()
        ' Sets the culture of the whole calling thread, not just this object, to en-US. Every
        ' Date.Now.ToString, ToShortDateString, Date.Parse and numeric conversion later in this
        ' class therefore uses month-first dates and a period as the decimal separator. The
        ' invoice line dates rely on this when they parse the short date back.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub


    ''' <summary>
    ''' Deletes every WebInput row of one response, but only when none of its rows has yet been
    ''' turned into a profile, invoice or payment. A single row with a positive WC_ProfileID1,
    ''' WC_InvoiceNum or WC_PaymentHeaderID blocks the whole response. Runs on its own IG_Data
    ''' object, outside any caller transaction.
    ''' </summary>
    Public Sub DeleteWebInputrecords(ByVal ResponseID As Integer)
        Try
            Dim _tempIGdata As New IG_Data("")
            Dim _bolHasRelatedRecords As Boolean = False

            ' Reads the three link columns for all rows of the response. The loop keeps going
            ' after a hit, so the flag is the OR over all rows. With no rows for the ID the flag
            ' stays False, and the delete below removes nothing.
            Call _tempIGdata.OpenDataReader("Select WC_ProfileID1, WC_InvoiceNum, WC_PaymentHeaderID From WebInput Where ResponseID = " & ResponseID.ToString)

            Do While _tempIGdata.DataReader.Read
                'If ProfileID, InvoiceNum or PaymentHeaderID is populated, set the bool
                If _tempIGdata.DataReader.GetInt32(0) > 0 Then _bolHasRelatedRecords = True

                If _tempIGdata.DataReader.GetInt32(1) > 0 Then _bolHasRelatedRecords = True

                If _tempIGdata.DataReader.GetInt32(2) > 0 Then _bolHasRelatedRecords = True

            Loop
            ' The reader is closed before the delete is sent through the same IG_Data object.
            Call _tempIGdata.CloseDataReader()

            'If bool is =True then throw error message
            If _bolHasRelatedRecords Then Throw New Exception("You cannot delete a WebInput record that has an associated Profile, Invoice or Payment.")

            'If bool is =False (ProfileID,InvoiceID and PaymentID =0 for selected ID) then delete from WebInput
            Call _tempIGdata.ExecuteDeleteCommand("Delete From WebInput Where ResponseID = " & ResponseID.ToString)
            Call _tempIGdata.Dispose()

        Catch _ex As Exception
            Throw _ex
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the answer text of one row, selected by its ID, while the related-record guard is
    ''' checked across the whole response given by ResponseID. Both IDs must belong to the same
    ''' response for the guard to cover the row being changed. Single quotes in the new text are
    ''' doubled so the value stays inside the SQL string literal; for example, it's is sent as
    ''' it''s.
    ''' </summary>
    Public Sub UpdateWebInputResponse(ByVal ID As Integer, ByVal ResponseID As Integer, ByVal NewResponse As String)
        Try
            Dim _tempIGdata As New IG_Data("")
            Dim _bolHasRelatedRecords As Boolean = False

            Call _tempIGdata.OpenDataReader("Select WC_ProfileID1, WC_InvoiceNum, WC_PaymentHeaderID From WebInput Where ResponseID = " & ResponseID.ToString)

            Do While _tempIGdata.DataReader.Read
                'If ProfileID, invoiceID or PaymentID are populated, set the bool
                If _tempIGdata.DataReader.GetInt32(0) > 0 Then _bolHasRelatedRecords = True

                If _tempIGdata.DataReader.GetInt32(1) > 0 Then _bolHasRelatedRecords = True

                If _tempIGdata.DataReader.GetInt32(2) > 0 Then _bolHasRelatedRecords = True

            Loop
            Call _tempIGdata.CloseDataReader()

            'If bool is =True then throw error message
            If _bolHasRelatedRecords Then Throw New Exception("You cannot update a WebInput record that has an associated Profile, Invoice or Payment.")

            'if bool is =False (ProfileID,InvoiceID and PaymentID =0 for selected ID) then update WebInput
            Call _tempIGdata.ExecuteUpdateCommand("Update WebInput Set Response = '" & NewResponse.Replace("'", "''") & "' Where ID = " & ID.ToString)
            Call _tempIGdata.Dispose()

        Catch _ex As Exception
            Throw _ex
        End Try
    End Sub

    ''' <summary>
    ''' Flags every row of the response as approved. This method and the three below each open their
    ''' own IG_Data object and are not part of the caller's transaction used by the create process.
    ''' </summary>
    Public Sub ApproveWebInputRecord(ByVal iResponseID As Integer)
        Try
            Dim _data As New IG_Data("")
            Call _data.ExecuteUpdateCommand("Update WebInput Set Approved = 1 Where ResponseID = " & iResponseID.ToString)
            Call _data.Dispose()
        Catch _ex As Exception
            Throw _ex
        End Try
    End Sub

    ''' <summary>
    ''' Clears the approved flag on every row of the response; this reverses ApproveWebInputRecord.
    ''' </summary>
    Public Sub UnapproveWebInputRecord(ByVal iResponseID As Integer)
        Try
            Dim _data As New IG_Data("")
            Call _data.ExecuteUpdateCommand("Update WebInput Set Approved = 0 Where ResponseID = " & iResponseID.ToString)
            Call _data.Dispose()
        Catch _ex As Exception
            Throw _ex
        End Try
    End Sub

    ''' <summary>
    ''' Marks every row of the response inactive. The view built by GetWebInputViewDataTable shows
    ''' this flag taken from the first row of each response.
    ''' </summary>
    Public Sub InactivateWebInputRecord(ByVal iResponseID As Integer)
        Try
            Dim _data As New IG_Data("")
            Call _data.ExecuteUpdateCommand("Update WebInput Set Inactive = 1 Where ResponseID = " & iResponseID.ToString)
            Call _data.Dispose()
        Catch _ex As Exception
            Throw _ex
        End Try
    End Sub

    ''' <summary>
    ''' Clears the inactive flag on every row of the response; this reverses
    ''' InactivateWebInputRecord.
    ''' </summary>
    Public Sub ActivateWebInputRecord(ByVal iResponseID As Integer)
        Try
            Dim _data As New IG_Data("")
            Call _data.ExecuteUpdateCommand("Update WebInput Set Inactive = 0 Where ResponseID = " & iResponseID.ToString)
            Call _data.Dispose()
        Catch _ex As Exception
            Throw _ex
        End Try
    End Sub

    ''' <summary>
    ''' Entry point of the create process for one response, with three outcomes. It returns True
    ''' when the records were built. It returns False, after telling the user, when no row carries
    ''' the CreateProfile1 flag. It throws when any step of
    ''' CreateProfileObjectsFromWebContentDataTable failed or the user cancelled, because that
    ''' function never returns False. All writes go through TransactionConnection and
    ''' TransactionObject, so committing is left to the caller.
    ''' </summary>
    Public Function CreateProfileInvoiceAndPaymentRecordsIfNecesary(ByVal ResponseID As Integer, ByVal TransactionConnection As SqlClient.SqlConnection, ByVal TransactionObject As SqlClient.SqlTransaction) As Boolean
        Dim _bolReturn As Boolean = True

        'Code has been modified to ensure that a new profile is always created.
        Dim bolUnusedVariable As Boolean = False

        If bolUnusedVariable Then
            'Make sure the user is aware of the profile that may be a match.
            _bolReturn = matchWebInputRecordProfile1ToExistingProfile(TransactionConnection, TransactionObject)

            If _bolReturn = True Then
                'Make sure the user is aware of the profile that may be a match.
                _bolReturn = matchWebInputRecordProfile2ToExistingProfile(TransactionConnection, TransactionObject)
            End If

        Else
            Try

                Dim _dtWebInput As New DataTable
                With New IG_Data("")
                    Call .SetCommandTimeout(0)
                    ' Loads every column of every row of the response, because the GetResponse
                    ' helpers read many different columns (flags, indicators, card fields,
                    ' category IDs) from this one table. This read uses a new IG_Data object
                    ' rather than the caller's transaction connection.
                    Call .GetDataAdapter("Select * From WebInput Where ResponseID = " & ResponseID.ToString).Fill(_dtWebInput)
                    Call .Dispose()
                End With

                ' CreateProfile1 is True when any row has it set. A response with no rows also
                ' lands in the Else branch, because the helper then returns False.
                If GetResponseCreateProfile1(_dtWebInput) Then
                    _bolReturn = CreateProfileObjectsFromWebContentDataTable(_dtWebInput, TransactionConnection, TransactionObject)
                Else
                    'Need to allow the user to choose not to continue w/ this process
                    'if a profile was not selected and profile is not marked to create
                    Dim dr As New DialogResult
                    ' The box has only an OK button, so the result is OK and the method returns
                    ' False.
                    dr = MessageBox.Show("We cannot create a Profile from this web input record.", "Message", MessageBoxButtons.OK, MessageBoxIcon.Question)
                    If dr = Windows.Forms.DialogResult.OK Then
                        _bolReturn = False
                    End If
                End If
            Catch ex As Exception
                Throw ex
            End Try
        End If


        Return _bolReturn
    End Function

    ''' <summary>
    ''' Does the work of the create process in a fixed order. It fills the shared profile and
    ''' address objects from the rows, lets the user match or create each profile, and derives
    ''' member, prospect and name fields. It then saves profile 1 and profile 2 with their
    ''' addresses, followed by relations, the WebInput back-links, listings, affiliations, custom
    ''' fields and the invoice. Each save step is wrapped on its own, so a failure is shown and
    ''' recorded while later steps still run; the collected failure is thrown at the end.
    ''' </summary>
    Private Function CreateProfileObjectsFromWebContentDataTable(ByVal dt As DataTable, ByVal TransactionConnection As SqlClient.SqlConnection, ByVal TransactionObject As _
SqlClient.SqlTransaction) As Boolean
        Dim bol_SuccessfullyCreatedProfileObjects As Boolean = True

        ' Address type IDs and names are fixed here for the four address objects. ID 2 pairs with
        ' Mailing and ID 4 with Billing, the same for both profiles.
        mobj_ProfileMailingAddress1.AddressTypeID = 2
        mobj_ProfileMailingAddress1.AddressType = "Mailing"
        mobj_ProfileBillingAddress1.AddressTypeID = 4
        mobj_ProfileBillingAddress1.AddressType = "Billing"

        mobj_ProfileMailingAddress2.AddressTypeID = 2
        mobj_ProfileMailingAddress2.AddressType = "Mailing"
        mobj_ProfileBillingAddress2.AddressTypeID = 4
        mobj_ProfileBillingAddress2.AddressType = "Billing"

        Dim row As DataRow
        ' One pass over all answer rows. When two rows carry the same field name for the same
        ' profile, the later row wins, because each call simply assigns the property.
        For Each row In dt.Rows
            ' Make sure there are no global variables called "row"... this is a variable! 
            Select Case row("ProfileIndicator").ToString.ToString.Replace(" ", "")
                ' Spaces are removed before matching, so "1, 2" becomes "1,2". Exactly "1" or "2"
                ' feeds one profile, and an empty indicator ignores the row. Any other value is
                ' sent to both profiles, and SetProfileProperties filters again by splitting on
                ' commas. For "1,2" both calls pass that filter; for "3" both calls fail it and
                ' the row sets nothing.
                Case "1"
                    If mobj_Profile1 Is Nothing Then
                        mobj_Profile1 = New SharedClasses.IG_Profile
                    End If
                    SetProfileProperties(row, mobj_Profile1, 1, mobj_ProfileMailingAddress1, mobj_ProfileBillingAddress1)

                Case "2"
                    If mobj_Profile2 Is Nothing Then mobj_Profile2 = New SharedClasses.IG_Profile
                    SetProfileProperties(row, mobj_Profile2, 2, mobj_ProfileMailingAddress2, mobj_ProfileBillingAddress2)

                Case String.Empty

                Case Else
                    If mobj_Profile1 Is Nothing Then mobj_Profile1 = New SharedClasses.IG_Profile
                    If mobj_Profile2 Is Nothing Then mobj_Profile2 = New SharedClasses.IG_Profile
                    SetProfileProperties(row, mobj_Profile1, 1, mobj_ProfileMailingAddress1, mobj_ProfileBillingAddress1)
                    SetProfileProperties(row, mobj_Profile2, 2, mobj_ProfileMailingAddress2, mobj_ProfileBillingAddress2)
            End Select
        Next

        'NOTE: When you call UpdateProfile you want to always make sure a Profile is created for both sets of data regardless of whether or not there
        'is data in the second set.  To do this I check to make sure that the second record is populated before the UpdateProfile is called.

        If mobj_Profile1.ProfileID = 0 Then
            ' A ProfileID of 0 means no existing profile has been chosen yet, so the user is asked
            ' to match or create. If this instance already holds a nonzero ID from an earlier run,
            ' the dialog is skipped and that ID is reused.
            bol_SuccessfullyCreatedProfileObjects = matchWebInputRecordProfile1ToExistingProfile(TransactionConnection, TransactionObject)
        End If

        ' Profile 2 is matched only when profile 1's step succeeded and some row sets
        ' CreateProfile2. When that flag is off, profile 2 is not needed and the result is forced
        ' back to True. A False here, meaning the user declined in a dialog, skips every save and
        ' goes to the cancel branch.
        If mobj_Profile2.ProfileID = 0 And bol_SuccessfullyCreatedProfileObjects = True Then
            If GetResponseCreateProfile2(dt) = True Then
                bol_SuccessfullyCreatedProfileObjects = matchWebInputRecordProfile2ToExistingProfile(TransactionConnection, TransactionObject)
            Else
                bol_SuccessfullyCreatedProfileObjects = True
            End If
        End If

        If bol_SuccessfullyCreatedProfileObjects = True Then


            ' Member and prospect flags come from ProfileIndicatorMember, the first positive value
            ' in the rows. Indicator 1 makes profile 1 a member with prospect 0, and indicator 2
            ' makes it neither member nor prospect. Any other value, including 0 when no row has a
            ' positive value, makes it a prospect.
            If Not mobj_Profile1 Is Nothing And GetResponseCreateProfile1(dt) Then
                'Set Member, Prospect, OrgInd and Employee Values
                If GetResponseProfileIndicatorMember(dt).ToString = "1" Then
                    mobj_Profile1.Member = 1
                    mobj_Profile1.Prospect = 0
                ElseIf GetResponseProfileIndicatorMember(dt).ToString = "2" Then
                    mobj_Profile1.Member = 0
                    mobj_Profile1.Prospect = 0
                Else
                    mobj_Profile1.Member = 0
                    mobj_Profile1.Prospect = 1
                End If

                ' An organisation keeps OrgName and drops first and last name; an individual keeps
                ' the names and drops OrgName. ReportName and ASF are derived only when blank, and
                ' a value made only of quotes counts as blank. For example, a ReportName of ''
                ' strips to an empty string and is then rebuilt from OrgName by the profile's own
                ' helper.
                If GetResponseProfile1IsOrg(dt) Then
                    mobj_Profile1.OrgInd = 1
                    mobj_Profile1.Employee = 0
                    mobj_Profile1.FName = ""
                    mobj_Profile1.LName = ""
                    If mobj_Profile1.ReportName.Trim.Replace("'", "") = String.Empty Then
                        mobj_Profile1.ReportName = ReplaceOuterSingleQuotes(mobj_Profile1.GetOrgReportName(mobj_Profile1.OrgName))
                    End If
                    If mobj_Profile1.ASF.Trim.Replace("'", "") = String.Empty Then mobj_Profile1.ASF = ReplaceOuterSingleQuotes(mobj_Profile1.GetOrgASF(mobj_Profile1.OrgName))
                Else
                    mobj_Profile1.OrgInd = 0
                    mobj_Profile1.Employee = 1
                    mobj_Profile1.OrgName = ""
                    ' Each name part is stripped of outer quotes before the individual report name
                    ' is built from prefix, first, middle, last and suffix.
                    If mobj_Profile1.ReportName.Trim.Replace("'", "") = String.Empty Then mobj_Profile1.ReportName = mobj_Profile1.GetIndReportName(ReplaceOuterSingleQuotes(mobj_Profile1.Prefix), ReplaceOuterSingleQuotes(mobj_Profile1.FName), ReplaceOuterSingleQuotes(mobj_Profile1.MI), ReplaceOuterSingleQuotes(mobj_Profile1.LName), ReplaceOuterSingleQuotes(mobj_Profile1.Suffix))
                    If mobj_Profile1.ASF.Trim.Replace("'", "") = String.Empty Then mobj_Profile1.ASF = mobj_Profile1.GetIndASF(ReplaceOuterSingleQuotes(mobj_Profile1.FName), ReplaceOuterSingleQuotes(mobj_Profile1.LName))
                End If

            End If

            ' Runs only when CreateProfile2 is set, and repeats the profile 1 derivation with the
            ' member indicator reversed. Indicator 2 makes profile 2 the member, indicator 1
            ' leaves it neither member nor prospect, and any other value makes it a prospect.
            If Not mobj_Profile2 Is Nothing And GetResponseCreateProfile2(dt) Then
                'Set Member, Prospect, OrgInd and Employee Values
                If GetResponseProfileIndicatorMember(dt).ToString = "2" Then
                    mobj_Profile2.Member = 1
                    mobj_Profile2.Prospect = 0
                ElseIf GetResponseProfileIndicatorMember(dt).ToString = "1" Then
                    mobj_Profile2.Member = 0
                    mobj_Profile2.Prospect = 0
                Else
                    mobj_Profile2.Member = 0
                    mobj_Profile2.Prospect = 1
                End If

                If GetResponseProfile2IsOrg(dt) Then
                    mobj_Profile2.OrgInd = 1
                    mobj_Profile2.Employee = 0
                    mobj_Profile2.FName = ""
                    mobj_Profile2.LName = ""
                    If mobj_Profile2.ReportName.Trim.Replace("'", "") = String.Empty Then mobj_Profile2.ReportName = ReplaceOuterSingleQuotes(mobj_Profile2.GetOrgReportName(mobj_Profile2.OrgName))
                    If mobj_Profile2.ASF.Trim.Replace("'", "") = String.Empty Then mobj_Profile2.ASF = ReplaceOuterSingleQuotes(mobj_Profile2.GetOrgASF(mobj_Profile2.OrgName))
                Else
                    mobj_Profile2.OrgInd = 0
                    mobj_Profile2.Employee = 1
                    mobj_Profile2.OrgName = ""
                    If mobj_Profile2.ReportName.Trim.Replace("'", "") = String.Empty Then mobj_Profile2.ReportName = mobj_Profile2.GetIndReportName(ReplaceOuterSingleQuotes(mobj_Profile2.Prefix), ReplaceOuterSingleQuotes(mobj_Profile2.FName), ReplaceOuterSingleQuotes(mobj_Profile2.MI), ReplaceOuterSingleQuotes(mobj_Profile2.LName), ReplaceOuterSingleQuotes(mobj_Profile2.Suffix))
                    If mobj_Profile2.ASF.Trim.Replace("'", "") = String.Empty Then mobj_Profile2.ASF = mobj_Profile2.GetIndASF(ReplaceOuterSingleQuotes(mobj_Profile2.FName), ReplaceOuterSingleQuotes(mobj_Profile2.LName))
                End If
            End If

            'When This process first executes the code tries to eliminate any possible duplicate profiles
            Dim bolCheckForDuplicateProfiles As Boolean = False

            'When the following lines are used a non-blank Dim WelviNo.WC_Profile passed.
            'This ensures only information associated with empty profile fields is updated.
            '***************
            'Create a mapping object and set the FieldList property to Readonly (it will not pull back all field data).
            Dim myMapping As New BelreNo.WC_ProfileManager()
            ' The full field scope makes each fetched record carry its stored values, and the two
            ' records are passed to UpdateProfile as coreProfile. Because
            ' bolCheckForDuplicateProfiles is False and is passed as the overwrite flag,
            ' mapIG_ProfileToWC_Profile keeps each non-blank stored value and fills only empty
            ' fields from the web data. When nothing comes back for an ID, as with a new profile,
            ' a blank WC_Profile takes its place and receives every web value. The returned ID is
            ' stored back so that later steps attach to it.
            myMapping.ProfileListMappingFieldListScope = BelreNo.WC_ProfileManager.ProfileListObjectMappingFieldListScope.Full

            'Declare a Profile core object
            Dim CoreProfile1 As WelviNo.WC_Profile = myMapping.GetProfileList(New List(Of Integer) From {mobj_Profile1.ProfileID}, "").FirstOrDefault
            'check that CoreProfile is nothing
            If CoreProfile1 Is Nothing Then
                'if so then create New core Profile object
                CoreProfile1 = New WelviNo.WC_Profile
            End If

            'Declare a Profile core object
            Dim CoreProfile2 As WelviNo.WC_Profile = myMapping.GetProfileList(New List(Of Integer) From {mobj_Profile2.ProfileID}, "").FirstOrDefault
            'check that CoreProfile is nothing
            If CoreProfile2 Is Nothing Then
                'if so then create New core Profile object
                CoreProfile2 = New WelviNo.WC_Profile
            End If
            '*********************


            Try
                ' If we *DID* do the dup search earlier, then the ID will be set already
                mobj_Profile1.ProfileID = UpdateProfile(mobj_Profile1, TransactionConnection, TransactionObject, bolCheckForDuplicateProfiles, CoreProfile1)

                ' Each address is written only when its Address1 is filled. UpdateProfileAddress
                ' always inserts a new address row, so running the process again for the same
                ' profile adds further address rows. The profile ID is copied in first, because
                ' the address object only receives it here.
                If Not mobj_ProfileBillingAddress1.Address1 = "" Then
                    mobj_ProfileBillingAddress1.ProfileID = mobj_Profile1.ProfileID
                    UpdateProfileAddress(mobj_ProfileBillingAddress1, TransactionConnection, TransactionObject)
                End If
                If Not mobj_ProfileMailingAddress1.Address1 = "" Then
                    mobj_ProfileMailingAddress1.ProfileID = mobj_Profile1.ProfileID
                    UpdateProfileAddress(mobj_ProfileMailingAddress1, TransactionConnection, TransactionObject)
                End If
            Catch ex As Exception
                ' A failure is shown and recorded, and the method carries on with the remaining
                ' steps. The exception at the end of the method reports it.
                MessageBox.Show("Error on UpdateProfile1" & vbCrLf & ex.Message, "Error")
                bol_SuccessfullyCreatedProfileObjects = False
                mbol_errorDuringProcess = True
            End Try

            'only update profile 2 and related tables if the Create Profile 2 setting is active
            If GetResponseCreateProfile2(dt) Then
                ' Profile 2 and its addresses are saved only when a row sets CreateProfile2;
                ' otherwise mobj_Profile2.ProfileID keeps whatever value it already had.
                Try
                    mobj_Profile2.ProfileID = UpdateProfile(mobj_Profile2, TransactionConnection, TransactionObject, bolCheckForDuplicateProfiles, CoreProfile2)
                    If Not mobj_ProfileBillingAddress2.Address1 = "" Then
                        mobj_ProfileBillingAddress2.ProfileID = mobj_Profile2.ProfileID
                        UpdateProfileAddress(mobj_ProfileBillingAddress2, TransactionConnection, TransactionObject)
                    End If
                    If Not mobj_ProfileMailingAddress2.Address1 = "" Then
                        mobj_ProfileMailingAddress2.ProfileID = mobj_Profile2.ProfileID
                        UpdateProfileAddress(mobj_ProfileMailingAddress2, TransactionConnection, TransactionObject)
                    End If

                Catch ex As Exception
                    MessageBox.Show("Error on UpdateProfile2" & vbCrLf & ex.Message, "Error")
                    bol_SuccessfullyCreatedProfileObjects = False
                    mbol_errorDuringProcess = True
                End Try
            End If


            'Create profile relations only if users selected two or more profiles (individual
            'may be different for princial contact) 

            If mobj_Profile1.ProfileID > 0 And mobj_Profile2.ProfileID > 0 Then
                ' A relation needs both IDs to be positive. When profile 2 was not saved in this
                ' run, its ID is normally 0 and no relation is attempted.
                Try
                    CreateProfileRelations(dt, TransactionConnection, TransactionObject)
                Catch ex As Exception
                    MessageBox.Show("Error on CreateProfileRelations" & vbCrLf & ex.Message, "Error")
                    bol_SuccessfullyCreatedProfileObjects = False
                    mbol_errorDuringProcess = True
                End Try
            End If

            ' If we created both profiles successfully, then update the WebInput record...
            Try
                ' Writes both profile IDs onto every row of the response inside the transaction;
                ' the WC_ProfileID1 value is what DeleteWebInputrecords and UpdateWebInputResponse
                ' check later. Rows(0) exists here, because an empty table makes
                ' GetResponseCreateProfile1 False and the caller never reaches this method.
                UpdateWebInputWCProfileIDs(CInt(dt.Rows(0)("ResponseID")), mobj_Profile1.ProfileID, mobj_Profile2.ProfileID, TransactionConnection, TransactionObject)
            Catch ex As Exception
                MessageBox.Show("Error on UpdateWebInputWCProfileIDs" & vbCrLf & ex.Message, "Error")
                bol_SuccessfullyCreatedProfileObjects = False
                mbol_errorDuringProcess = True
            End Try

            'Check if profile is in a listing
            '****
            Dim mobj_ListingManager As New BelreNo.WC_ListingManager
            Dim ProfileIDList As New List(Of Integer)
            ' Only profile 1's listings are checked. If it already has any, CreateListings is
            ' skipped for both profiles, so profile 2 gets no listing in that case either.
            ProfileIDList.Add(mobj_Profile1.ProfileID)

            'Check for existing listings
            If mobj_ListingManager.GetProfileListingIDs(ProfileIDList).Count = 0 Then
                'If no listing then create listing for 1 or 2 if 2 is
                'different than 1
                Try
                    CreateListings(dt, TransactionConnection, TransactionObject)
                Catch ex As Exception
                    MessageBox.Show("Error on CreateListings" & vbCrLf & ex.Message, "Error")
                    bol_SuccessfullyCreatedProfileObjects = False
                    mbol_errorDuringProcess = True
                End Try
            End If
            '****
            Try
                ' Affiliations and custom fields are attempted on every run regardless of the
                ' create flags. The helpers decide, row by row, which profile each entry belongs
                ' to.
                CreateProfileAffiliations(dt, TransactionConnection, TransactionObject)
            Catch ex As Exception
                MessageBox.Show("Error on CreateProfileAffiliations" & vbCrLf & ex.Message, "Error")
                bol_SuccessfullyCreatedProfileObjects = False
                mbol_errorDuringProcess = True
            End Try
            Try
                CreateProfileCustomFields(dt, TransactionConnection, TransactionObject)
            Catch ex As Exception
                MessageBox.Show("Error on CreateProfileCustomFields" & vbCrLf & ex.Message, "Error")
                bol_SuccessfullyCreatedProfileObjects = False
                mbol_errorDuringProcess = True
            End Try

            'Create invoice and payment fields
            If GetResponseCreateInvoice(dt) Then
                ' CreateInvoiceAndPayment also requires at least one priced revenue item, so a
                ' response that has the flag but no such item creates no invoice.
                Try
                    Call CreateInvoiceAndPayment(dt, TransactionConnection, TransactionObject)
                Catch ex As Exception
                    MessageBox.Show("Error on CreateInvoiceAndPayment" & vbCrLf & ex.Message, "Error")
                    bol_SuccessfullyCreatedProfileObjects = False
                    mbol_errorDuringProcess = True
                End Try
            End If


        Else

            'Reinitiate profile objects
            mobj_Profile1 = New SharedClasses.IG_Profile
            ' Cancel path: both profile objects are replaced by fresh ones, dropping any ProfileID
            ' picked in a dialog, so a retry on this instance starts over. The address objects are
            ' not replaced here.
            mobj_Profile2 = New SharedClasses.IG_Profile


            Dim dr As New DialogResult
            ' An OK-only box answers OK, so the error flag is set and the method throws just
            ' below.
            dr = MessageBox.Show("Records will not be created.  Return to Web Input screen.", "Process Cancelled", MessageBoxButtons.OK, MessageBoxIcon.Question)
            If dr = Windows.Forms.DialogResult.OK Then
                'Need to allow the user to choose not to continue w/ this process 
                'if a profile was not selected and profile is not marked to create
                mbol_errorDuringProcess = True
            End If

            'Set bolean to exit the process when a profile was not selected and
            'profile is not marked to create
            bol_SuccessfullyCreatedProfileObjects = False

        End If

        ' All recorded failures surface here as one exception after every step has run, so the
        ' method only ever returns True. The caller's transaction holds whatever the successful
        ' steps wrote.
        If bol_SuccessfullyCreatedProfileObjects = False Then Throw New Exception("Error on CreateProfileObjectsFromWebContentDataTable")

        Return bol_SuccessfullyCreatedProfileObjects

    End Function


    ''' <summary>
    ''' Decides how profile 1 is resolved, and returns False only when the user declines to go on.
    ''' On True, a ProfileID of 0 means a new profile will be created, and a positive ProfileID
    ''' means the response links to that existing profile. A duplicate search runs first, and
    ''' whether it finds anything decides which dialogs appear.
    ''' </summary>
    Private Function matchWebInputRecordProfile1ToExistingProfile(ByVal TransactionConnection As SqlClient.SqlConnection, ByVal TransactionObject As SqlClient.SqlTransaction) As Boolean
        Dim _bolReturn As Boolean = True
        Dim _intProfileID As Integer = 0

        Dim _bolPossibleDuplicatesExist As Boolean = True

        Dim _strText As String = ""
        ' Display and lookup text is the organisation name when present, otherwise "Last, First";
        ' for example, FName F and LName L give "L, F". Outer quotes are stripped so the text
        ' reads naturally.
        If ReplaceOuterSingleQuotes(mobj_Profile1.OrgName.ToString.Trim) <> "" Then
            _strText = ReplaceOuterSingleQuotes(mobj_Profile1.OrgName.ToString.Trim) & ""
        ElseIf ReplaceOuterSingleQuotes(mobj_Profile1.FName.ToString.Trim) <> "" Or ReplaceOuterSingleQuotes(mobj_Profile1.LName.ToString.Trim) <> "" Then
            _strText = ReplaceOuterSingleQuotes(mobj_Profile1.LName.ToString.Trim) & ", " & ReplaceOuterSingleQuotes(mobj_Profile1.FName.ToString.Trim) & ""
        End If

        ' Check to see if the report name is set.
        Dim _strReportOrASFName As String = ""
        ' Name sent to the duplicate search, taken in the order ReportName, ASF, OrgName, then
        ' "First Last", where a field made only of quotes counts as blank. The profile 2 version
        ' checks the last name before OrgName.
        If mobj_Profile1.ReportName.Replace("'", "").Trim <> "" Then
            _strReportOrASFName = mobj_Profile1.ReportName
        ElseIf mobj_Profile1.ASF.Replace("'", "").Trim <> "" Then
            _strReportOrASFName = mobj_Profile1.ASF
        ElseIf mobj_Profile1.OrgName.Replace("'", "").Trim <> "" Then
            _strReportOrASFName = mobj_Profile1.OrgName
        ElseIf mobj_Profile1.LName.Replace("'", "").Trim <> "" Then
            _strReportOrASFName = mobj_Profile1.FName + " " + mobj_Profile1.LName
        End If

        ' Quotes are removed from the name and from both phone numbers before the search. Any hit
        ' leads to the search-dialog path; no hit leads to the plain create-or-pick question.
        If mobj_Profile1.PossibleDuplicateProfileIDs(_strReportOrASFName.Replace("'", ""), mobj_Profile1.HomePhone.Replace("'", ""), mobj_Profile1.WorkPhone.Replace("'", ""), TransactionObject, TransactionConnection).Count > 0 Then
            'Ask the user if they would like to search for existing profiles to use for the selected
            'Web Input record
            Dim dr As New DialogResult
            ' Doubled quotes are collapsed back to one for display and for the lookup, so it''s is
            ' shown as it's.
            dr = MessageBox.Show("There are one or more existing Profiles that may match the selected Web Input Record, """ & _strText.Replace("''", "'") & ".""  Would you like to search for a Profile to use for the selected Web Input Record?", "Search for a Profile?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If dr = Windows.Forms.DialogResult.Yes Then
                ' Opens the profile lookup pre-filled with the search text. Any returned value not
                ' above 0 is handled as no selection.
                mobj_Profile1.ProfileID = WC_WindowsFormApplication.GetWPFCommandObject.Profile_LookUpProfileID(_strText.Replace("''", "'"))
                If mobj_Profile1.ProfileID > 0 Then
                    Dim _dr2 As New DialogResult
                    _dr2 = MessageBox.Show("The WebInput Record will be linked to Profile ID #" & mobj_Profile1.ProfileID.ToString & ".", "Continue?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                    ' Declining the confirmation returns False even though a ProfileID was set.
                    ' This sends the caller to the cancel path, which replaces the profile object.
                    If _dr2 = Windows.Forms.DialogResult.Yes Then
                        _bolReturn = True
                    Else
                        _bolReturn = False
                    End If

                Else
                    Dim _dr3 As New DialogResult
                    _dr3 = MessageBox.Show("You did not select an existing Profile.  Would you like to create a new Profile based on this Web Input?  NOTE:  Selecting No will cancel this process and return you to the Web Input screen.", "Create a new Profile?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                    If _dr3 = Windows.Forms.DialogResult.Yes Then
                        _bolReturn = True
                    Else
                        _bolReturn = False
                    End If
                End If
            Else
                Dim _dr2 As New DialogResult
                ' Here, answering No does not cancel: it opens an empty lookup, and only an empty
                ' choice (ID 0) returns False.
                _dr2 = MessageBox.Show("Would you like to create a new Profile based on this Web Input?  NOTE:  Selecting No will allow you to choose an existing Profile.", "Create a new Profile?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                If _dr2 = Windows.Forms.DialogResult.Yes Then
                    _bolReturn = True
                Else
                    mobj_Profile1.ProfileID = WC_WindowsFormApplication.GetWPFCommandObject.Profile_LookUpProfileID("")
                    If mobj_Profile1.ProfileID = 0 Then _bolReturn = False
                End If
            End If
        Else
            Dim _dr As New DialogResult
            _dr = MessageBox.Show("Would you like to create a new Profile based on this Web Input?  NOTE:  Selecting No will allow you to choose an existing Profile.", "Create a new Profile?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If _dr = Windows.Forms.DialogResult.Yes Then
                _bolReturn = True
            Else
                mobj_Profile1.ProfileID = WC_WindowsFormApplication.GetWPFCommandObject.Profile_LookUpProfileID("")
                If mobj_Profile1.ProfileID = 0 Then _bolReturn = False
            End If
        End If

        Return _bolReturn
    End Function

    ''' <summary>
    ''' Profile 2 version of the matching dialogs, differing from profile 1 in three ways. The
    ''' search name tries the last name before OrgName, phone numbers are not passed to the
    ''' duplicate search, and the display text keeps doubled quotes. It also refuses to link both
    ''' profiles to the same existing record.
    ''' </summary>
    Private Function matchWebInputRecordProfile2ToExistingProfile(ByVal TransactionConnection As SqlClient.SqlConnection, ByVal TransactionObject As SqlClient.SqlTransaction) As Boolean
        Dim _bolReturn As Boolean = True
        Dim _intProfileID As Integer = 0

        Dim _bolPossibleDuplicatesExist As Boolean = True

        Dim _strText As String = ""
        If ReplaceOuterSingleQuotes(mobj_Profile2.OrgName.ToString.Trim) <> "" Then
            _strText = ReplaceOuterSingleQuotes(mobj_Profile2.OrgName.ToString.Trim) & ""
        ElseIf ReplaceOuterSingleQuotes(mobj_Profile2.FName.ToString.Trim) <> "" Or ReplaceOuterSingleQuotes(mobj_Profile2.LName.ToString.Trim) <> "" Then
            _strText = ReplaceOuterSingleQuotes(mobj_Profile2.LName.ToString.Trim) & ", " & ReplaceOuterSingleQuotes(mobj_Profile2.FName.ToString.Trim) & ""
        End If

        ' Check to see if the report name is set.
        Dim _strReportOrASFName As String = ""
        If mobj_Profile2.ReportName.Replace("'", "").Trim <> "" Then
            _strReportOrASFName = mobj_Profile2.ReportName
        ElseIf mobj_Profile2.ASF.Replace("'", "").Trim <> "" Then
            _strReportOrASFName = mobj_Profile2.ASF
        ElseIf mobj_Profile2.LName.Replace("'", "").Trim <> "" Then
            _strReportOrASFName = mobj_Profile2.FName + " " + mobj_Profile2.LName
        ElseIf mobj_Profile2.OrgName.Replace("'", "").Trim <> "" Then
            _strReportOrASFName = mobj_Profile2.OrgName
        End If

        ' Only the name is compared here; the two phone arguments are passed as empty strings.
        If mobj_Profile2.PossibleDuplicateProfileIDs(_strReportOrASFName.Replace("'", ""), "", "", TransactionObject, TransactionConnection).Count > 0 Then
            'Ask the user to match up possible duplicates here
            Dim dr As New DialogResult
            dr = MessageBox.Show("The Web Input record has a Related Profile/Main Contact.  There are one or more existing Profiles that may match the selected Web Input Record Related Profile, """ & _strText & ".""  Would you like to search for a Profile to use for the selected Web InputRecord?", "Search for a related Profile?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If dr = Windows.Forms.DialogResult.Yes Then
                mobj_Profile2.ProfileID = WC_WindowsFormApplication.GetWPFCommandObject.Profile_LookUpProfileID(_strText)
                If mobj_Profile2.ProfileID > 0 Then
                    Dim _dr2 As New DialogResult
                    _dr2 = MessageBox.Show("The WebInput Record related Profile will be linked to Profile ID #" & mobj_Profile2.ProfileID.ToString & ".  ", "Continue?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                    If _dr2 = Windows.Forms.DialogResult.Yes Then
                        _bolReturn = True
                    Else
                        _bolReturn = False
                    End If

                Else
                    Dim _dr3 As New DialogResult
                    _dr3 = MessageBox.Show("You did not select an existing Related Profile.  Would you like to create a new related Profile based on this Web Input?  NOTE:  Selecting No will cancel this process and return you to the Web Input screen.", "Create a new related Profile", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                    If _dr3 = Windows.Forms.DialogResult.Yes Then
                        _bolReturn = True
                    Else
                        _bolReturn = False
                    End If
                End If
            Else
                Dim _dr As New DialogResult
                _dr = MessageBox.Show("Would you like to create a new RELATED Profile based on this Web Input?  NOTE:  Selecting No will allow you to choose an existing Profile.", "Create a new RELATED Profile?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                If _dr = Windows.Forms.DialogResult.Yes Then
                    _bolReturn = True
                Else
                    mobj_Profile2.ProfileID = WC_WindowsFormApplication.GetWPFCommandObject.Profile_LookUpProfileID("")
                    If mobj_Profile2.ProfileID = 0 Then _bolReturn = False
                End If
            End If
        Else
            Dim _dr As New DialogResult
            _dr = MessageBox.Show("Would you like to create a new RELATED Profile based on this Web Input?  NOTE:  Selecting No will allow you to choose an existing Profile.", "Create a new RELATED Profile?", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If _dr = Windows.Forms.DialogResult.Yes Then
                _bolReturn = True
            Else
                mobj_Profile2.ProfileID = WC_WindowsFormApplication.GetWPFCommandObject.Profile_LookUpProfileID("")
                If mobj_Profile2.ProfileID = 0 Then _bolReturn = False
            End If
        End If

        ' Same-record guard, which runs only when both IDs are at least 1, so it does not apply
        ' while profile 1 is still to be created. When both hold the same ID, OK reopens the
        ' lookup once. Choosing that ID again, or choosing nothing, returns False, and Cancel
        ' returns False directly. For example, with both at 57 and the user picking 57 again, the
        ' result is False.
        If _bolReturn = True Then
            If Not mobj_Profile1.ProfileID < 1 AndAlso Not mobj_Profile2.ProfileID < 1 Then
                If mobj_Profile2.ProfileID = mobj_Profile1.ProfileID Then
                    Dim _dr3 As New DialogResult
                    _dr3 = MessageBox.Show("You have selected the same existing profile for both WebInput profiles.  This will cause data errors in the system.  Please select OK to choose a different profile or select Cancel to exit the process.", "Warning!", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning)

                    If _dr3 = Windows.Forms.DialogResult.OK Then
                        ' they pressed OK, so have them pick a profile again!
                        mobj_Profile2.ProfileID = WC_WindowsFormApplication.GetWPFCommandObject.Profile_LookUpProfileID("")
                        If mobj_Profile2.ProfileID = mobj_Profile1.ProfileID Then
                            _bolReturn = False
                        Else
                            If mobj_Profile2.ProfileID = 0 Then _bolReturn = False
                        End If
                    Else
                        ' they pressed cancel
                        _bolReturn = False
                    End If
                End If
            End If
        End If

        Return _bolReturn
    End Function

    ''' <summary>
    ''' Saves an address by mapping it to WC_ProfileAddress and inserting it with the Added state;
    ''' it never updates an existing address. It returns the new address ID, read from the object
    ''' after the insert and boxed in an Object. The callers in this class ignore that value.
    ''' </summary>
    Private Function UpdateProfileAddress(ByVal profileAddress As IG_ProfileAddress, ByVal TransactionConnection As SqlClient.SqlConnection, ByVal TransactionObject As SqlClient.SqlTransaction) As Object
        Dim retAddressId As Integer = 0
        Try
            ' basically, we convert the old (legacy) class to the new class, then call the NEW Update section.
            Dim tempProfileAddressMgr As New BelreNo.WC_ProfileAddressManager
            Dim tempAddress As New WelviNo.WC_ProfileAddress
            tempAddress = mapIG_ProfileAddressToWC_ProfileAddress(profileAddress)
            tempAddress.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
            tempProfileAddressMgr.Insert(tempAddress, TransactionConnection, TransactionObject)
            retAddressId = tempAddress.ID
        Catch ex As Exception
            Throw ex
        End Try
        Return retAddressId
    End Function

    ''' <summary>
    ''' Saves a profile through the profile manager inside the caller's transaction and returns its
    ''' ID. The mapped profile's ID decides the operation: above 0, it is updated with the Unchanged
    ''' state. At 0 or below, it is inserted with the Added state, and the new ID is read from the
    ''' manager's mint_RecentlyInsertedProfileID. OverwriteProfile and coreProfile pass straight to
    ''' mapIG_ProfileToWC_Profile.
    ''' </summary>
    Private Function UpdateProfile(ByVal profile As IG_Profile, ByVal TransactionConnection As _
     SqlClient.SqlConnection, ByVal TransactionObject As SqlClient.SqlTransaction, ByVal OverwriteProfile As Boolean, Optional ByVal coreProfile As WelviNo.WC_Profile = Nothing) As Integer
        Dim retProfileId As Integer = 0
        Try
            ' basically, we convert the old (legacy) class to the new class, then call the NEW Update section.
            Dim tempProfileMgr As New BelreNo.WC_ProfileManager
            Dim tempProfile As New WelviNo.WC_Profile
            If Not coreProfile Is Nothing Then
                tempProfile = mapIG_ProfileToWC_Profile(profile, OverwriteProfile, coreProfile)
            Else
                tempProfile = mapIG_ProfileToWC_Profile(profile, OverwriteProfile)
            End If
            If Not (tempProfile.ProfileId <= 0) Then
                ' must be an existing profile, so do an update!
                tempProfile.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
                tempProfileMgr.Update(tempProfile, TransactionConnection, TransactionObject)
                retProfileId = tempProfile.ProfileId
            Else
                ' key must be 0 (somehow), so set it to NEW, and do an INSERT
                tempProfile.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Added
                tempProfileMgr.Insert(tempProfile, TransactionConnection, TransactionObject)
                retProfileId = tempProfileMgr.mint_RecentlyInsertedProfileID
            End If

        Catch ex As Exception
            Throw ex
        End Try
        Return retProfileId
    End Function

    ''' <summary>
    ''' Links profile 1 and profile 2 with one relation record, using RelationTypeID,
    ''' IndividualIsMainContact and the two create flags from the rows. Each record stores a
    ''' relation type and its inverse, both looked up from the row's type through IG_RelationType,
    ''' plus profile 2's title. Nothing is written when profile 1 already has a relation pointing at
    ''' profile 2, or when CreateProfile1 is off.
    ''' </summary>
    Private Sub CreateProfileRelations(ByVal dtWebInput As DataTable, ByVal TransactionConnection As SqlClient.SqlConnection, ByVal TransactionObject As SqlClient.SqlTransaction)
        Try
            ' Use the ProfileRelationManager to get a list of the "Related" profiles,
            ' then loop that list to see if the relationship already exists...
            Dim mylist_ProfileRelations As New List(Of WelviNo.WC_ProfileRelation)
            Dim mobj_RelationsManager As New BelreNo.WC_ProfileRelationManager
            Dim bool_rellationshipAlreadyExists As Boolean = False
            ' Only relations stored under profile 1 are checked, so a relation stored the other
            ' way round, from profile 2 to profile 1, is not detected here.
            mylist_ProfileRelations = mobj_RelationsManager.GetProfileRelationsListByProfileID(mobj_Profile1.ProfileID)
            For Each currProfileRelation As WelviNo.WC_ProfileRelation In mylist_ProfileRelations
                If currProfileRelation.RelProfileID = mobj_Profile2.ProfileID Then bool_rellationshipAlreadyExists = True
            Next


            'Create profile relations only if both profiles were created
            If bool_rellationshipAlreadyExists = False Then
                If GetResponseCreateProfile1(dtWebInput) Then
                    ' When both profiles were created, the record runs from profile 1 to profile
                    ' 2. MainContact and ReceviesCommunication are both 1 when the individual is
                    ' the main contact, and both 0 otherwise.
                    If GetResponseCreateProfile2(dtWebInput) Then
                        'create profile relations between profile 1 and 2 here
                        'If the individual for profile 2 is the same as the person in mobj_Profile1 then set main contact
                        If GetResponseIndividualIsMainContact(dtWebInput) Then
                            'make a new profile relation object here
                            Dim mobj_ProfileRelation As New IG_ProfileRelation
                            'make a RelationType object here
                            Dim mobj_RelationType As New IG_RelationType
                            'make a RelationTypeID object here
                            Dim int_relationtypeID As Integer = GetResponseRelationTypeID(dtWebInput)
                            'set mobj_Profile1.ProfileID
                            mobj_ProfileRelation.ProfileID = mobj_Profile1.ProfileID
                            'set mobj_ProfileRelation.RelationTypeID
                            mobj_ProfileRelation.RelationTypeID = int_relationtypeID
                            'set mobj_ProfileRelation.RelationType
                            mobj_ProfileRelation.RelationType = mobj_RelationType.GetRelationType(int_relationtypeID)
                            'set mobj_ProfielRelation.RelProfileID
                            mobj_ProfileRelation.RelProfileID = mobj_Profile2.ProfileID
                            'set mobj_ProfileRelation.InvRelationTypeID
                            mobj_ProfileRelation.InvRelationTypeID = mobj_RelationType.GetInvRelationTypeID(int_relationtypeID)
                            'set mobj_ProfileRelation.InvRelationType
                            mobj_ProfileRelation.InvRelationType = mobj_RelationType.GetInvRelationType(int_relationtypeID)
                            'set date created and date changed
                            mobj_ProfileRelation.DateCreated = Date.Now.ToString
                            ' Both stamps use the thread's en-US culture set in the constructor,
                            ' giving a month-first date followed by the time.
                            mobj_ProfileRelation.DateChanged = Date.Now.ToString
                            'set MainContact to 1
                            mobj_ProfileRelation.MainContact = 1
                            'set ReceivesComm to 1
                            mobj_ProfileRelation.ReceviesCommunication = 1
                            'set title 
                            mobj_ProfileRelation.Title = ReplaceOuterSingleQuotes(mobj_Profile2.Title)
                            'call insert method
                            mobj_ProfileRelation.InsertProfileRelation(TransactionObject, TransactionConnection)

                        Else
                            'create profile relations here
                            'make a new profile relation object here
                            Dim mobj_ProfileRelation As New IG_ProfileRelation
                            'make a RelationType object here
                            Dim mobj_RelationType As New IG_RelationType
                            'make a RelationTypeID object here
                            Dim int_relationtypeID As Integer = GetResponseRelationTypeID(dtWebInput)
                            'set mobj_Profile1.ProfileID
                            mobj_ProfileRelation.ProfileID = mobj_Profile1.ProfileID
                            'set mobj_ProfileRelation.RelationTypeID
                            mobj_ProfileRelation.RelationTypeID = int_relationtypeID
                            'set mobj_ProfileRelation.RelationType
                            mobj_ProfileRelation.RelationType = mobj_RelationType.GetRelationType(int_relationtypeID)
                            'set mobj_ProfielRelation.RelProfileID
                            mobj_ProfileRelation.RelProfileID = mobj_Profile2.ProfileID
                            'set mobj_ProfileRelation.InvRelationTypeID
                            mobj_ProfileRelation.InvRelationTypeID = mobj_RelationType.GetInvRelationTypeID(int_relationtypeID)
                            'set mobj_ProfileRelation.InvRelationType
                            mobj_ProfileRelation.InvRelationType = mobj_RelationType.GetInvRelationType(int_relationtypeID)
                            'set date created and date changed
                            mobj_ProfileRelation.DateCreated = Date.Now.ToString
                            mobj_ProfileRelation.DateChanged = Date.Now.ToString
                            'set MainContact to 0
                            mobj_ProfileRelation.MainContact = 0
                            'set ReceivesComm to 0
                            mobj_ProfileRelation.ReceviesCommunication = 0
                            'Set title
                            mobj_ProfileRelation.Title = ReplaceOuterSingleQuotes(mobj_Profile2.Title)
                            'call insert method
                            mobj_ProfileRelation.InsertProfileRelation(TransactionObject, TransactionConnection)
                        End If
                    Else
                        'Add check in case there is a WC_ProfileID but Create profile 2 is not set
                        'where profile 1 needs to be the main contact of profile 2 in the relation
                        If mobj_Profile2.ProfileID > 0 Then
                            ' Profile 2 exists but was not created in this run. With the
                            ' main-contact flag, the record is stored from profile 2 to profile 1,
                            ' so the types are swapped: the row's type R becomes the inverse, R's
                            ' inverse becomes the type, and MainContact is 0. Without the flag,
                            ' the record runs from profile 1 to profile 2 with MainContact 1.
                            If GetResponseIndividualIsMainContact(dtWebInput) Then
                                'make sure profile 2 record will be as main contact to
                                'profile 1 record
                                'make a new profile relation object here
                                Dim mobj_ProfileRelation As New IG_ProfileRelation
                                'make a RelationType object here
                                Dim mobj_RelationType As New IG_RelationType

                                'make a RelationTypeID object here
                                Dim int_relationtypeID As Integer = GetResponseRelationTypeID(dtWebInput)

                                'set mobj_Profile1.ProfileID
                                mobj_ProfileRelation.ProfileID = mobj_Profile2.ProfileID
                                'set mobj_ProfileRelation.RelationTypeID
                                mobj_ProfileRelation.RelationTypeID = mobj_RelationType.GetInvRelationTypeID(int_relationtypeID)
                                'set mobj_ProfileRelation.RelationType
                                mobj_ProfileRelation.RelationType = mobj_RelationType.GetInvRelationType(int_relationtypeID)

                                'set mobj_ProfielRelation.RelProfileID
                                mobj_ProfileRelation.RelProfileID = mobj_Profile1.ProfileID
                                'set mobj_ProfileRelation.InvRelationTypeID
                                mobj_ProfileRelation.InvRelationTypeID = int_relationtypeID
                                'set mobj_ProfileRelation.InvRelationType
                                mobj_ProfileRelation.InvRelationType = mobj_RelationType.GetRelationType(int_relationtypeID)

                                'set date created and date changed
                                mobj_ProfileRelation.DateCreated = Date.Now.ToString
                                mobj_ProfileRelation.DateChanged = Date.Now.ToString

                                'set MainContact to 0 because the relationship we make is the org->individual, which is reversed.
                                mobj_ProfileRelation.MainContact = 0
                                mobj_ProfileRelation.ReceviesCommunication = 0

                                'set title
                                mobj_ProfileRelation.Title = ReplaceOuterSingleQuotes(mobj_Profile2.Title)

                                'call insert method
                                mobj_ProfileRelation.InsertProfileRelation(TransactionObject, TransactionConnection)
                            Else
                                'make a new profile relation object here
                                Dim mobj_ProfileRelation As New IG_ProfileRelation
                                'make a RelationType object here
                                Dim mobj_RelationType As New IG_RelationType
                                'make a RelationTypeID object here
                                Dim int_relationtypeID As Integer = GetResponseRelationTypeID(dtWebInput)
                                'set mobj_Profile1.ProfileID
                                mobj_ProfileRelation.ProfileID = mobj_Profile1.ProfileID
                                'set mobj_ProfileRelation.RelationTypeID
                                mobj_ProfileRelation.RelationTypeID = int_relationtypeID
                                'set mobj_ProfileRelation.RelationType
                                mobj_ProfileRelation.RelationType = mobj_RelationType.GetRelationType(int_relationtypeID)
                                'set mobj_ProfielRelation.RelProfileID
                                mobj_ProfileRelation.RelProfileID = mobj_Profile2.ProfileID
                                'set mobj_ProfileRelation.InvRelationTypeID
                                mobj_ProfileRelation.InvRelationTypeID = mobj_RelationType.GetInvRelationTypeID(int_relationtypeID)
                                'set mobj_ProfileRelation.InvRelationType
                                mobj_ProfileRelation.InvRelationType = mobj_RelationType.GetInvRelationType(int_relationtypeID)
                                'set date created and date changed
                                mobj_ProfileRelation.DateCreated = Date.Now.ToString
                                mobj_ProfileRelation.DateChanged = Date.Now.ToString
                                'set MainContact to 1
                                mobj_ProfileRelation.MainContact = 1
                                'set ReceivesComm to 1
                                mobj_ProfileRelation.ReceviesCommunication = 1
                                'Set title
                                mobj_ProfileRelation.Title = ReplaceOuterSingleQuotes(mobj_Profile2.Title)
                                'call insert method
                                mobj_ProfileRelation.InsertProfileRelation(TransactionObject, TransactionConnection)
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Writes affiliation codes, choosing the target by ProfileIndicatorAffCode, the first positive
    ''' value in the rows. A value of 1 sends every code to profile 1 and 2 sends every code to
    ''' profile 2. Any other value, including 0 when unset, uses each row's own ProfileIndicator
    ''' through GetResponseAffCodesNV. Duplicates are not filtered, so the same code on two rows is
    ''' inserted twice.
    ''' </summary>
    Private Sub CreateProfileAffiliations(ByVal dtWebInput As DataTable, ByVal TransactionConnection As SqlClient.SqlConnection, ByVal TransactionObject As SqlClient.SqlTransaction)
        Try
            'Create aff code records for 1 or 2 depending on aff code setting
            If GetResponseProfileIndicatorAffCode(dtWebInput) = 1 Then
                'Create affcode records for one profile
                Dim _tempAff1 As New IG_ProfileAffCode
                ' One IG_ProfileAffCode object is reused; each iteration overwrites its code and
                ' profile ID before the insert.
                For Each _strAf As String In GetResponseAffCodes(dtWebInput)
                    If Not _strAf.Trim = "" Then
                        _tempAff1.AffCode = _strAf
                        _tempAff1.ProfileID = mobj_Profile1.ProfileID
                        _tempAff1.InsertAffCode(TransactionObject, TransactionConnection)
                    End If
                Next
            ElseIf GetResponseProfileIndicatorAffCode(dtWebInput) = 2 Then
                'Create affcode records for the other profile
                Dim _tempAff2 As New IG_ProfileAffCode
                For Each _strAf As String In GetResponseAffCodes(dtWebInput)
                    If Not _strAf.Trim = "" Then
                        _tempAff2.AffCode = _strAf
                        _tempAff2.ProfileID = mobj_Profile2.ProfileID
                        _tempAff2.InsertAffCode(TransactionObject, TransactionConnection)
                    End If
                Next
            Else
                'Create affcode records for bth profiles
                For Each _nvAff As WelviNo.WC_NameValue In GetResponseAffCodesNV(dtWebInput)
                    ' In the per-row branch, a row with ProfileIndicator 1,2 appears twice in the
                    ' list, once with value 1 and once with value 2, so its code is inserted for
                    ' both profiles. Entries whose target profile has ID 0 are skipped by the
                    ' check below.
                    If Not _nvAff.Name.ToString.Trim = "" Then

                        Dim _tempAff As New IG_ProfileAffCode
                        _tempAff.AffCode = _nvAff.Name
                        If CInt(_nvAff.Value) = 1 Then
                            _tempAff.ProfileID = mobj_Profile1.ProfileID
                        ElseIf CInt(_nvAff.Value) = 2 Then
                            _tempAff.ProfileID = mobj_Profile2.ProfileID
                        End If
                        If _tempAff.ProfileID > 0 Then _tempAff.InsertAffCode(TransactionObject, TransactionConnection)

                    End If
                Next
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Writes one custom field value per entry from GetResponseCustomFields, assigned to profile 1
    ''' or 2 by the entry's Value2. Entries with an empty response are skipped. A row whose
    ''' ProfileIndicator lists both profiles produces two entries, so the same value is stored on
    ''' each profile.
    ''' </summary>
    Private Sub CreateProfileCustomFields(ByVal dtWebInput As DataTable, ByVal TransactionConnection As SqlClient.SqlConnection, ByVal TransactionObject As SqlClient.SqlTransaction)
        Try
            'Code has been changed to create the Webinput custom info for both related profiles
            For Each _nvCustom As WelviNo.WC_NameValueValue In GetResponseCustomFields(dtWebInput)

                If Not _nvCustom.Value1.ToString.Trim = "" Then

                    Dim _tempCF As New IG_ProfileCustomFields

                    If CInt(_nvCustom.Value2) = 1 Then
                        _tempCF.ProfileID = mobj_Profile1.ProfileID
                    ElseIf CInt(_nvCustom.Value2) = 2 Then
                        _tempCF.ProfileID = mobj_Profile2.ProfileID
                    End If

                    _tempCF.CustomFieldID = _nvCustom.Name
                    _tempCF.Value = _nvCustom.Value1.ToString
                    _tempCF.InsertProfileCustomField(TransactionConnection, TransactionObject)

                End If

            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Creates category listings for one profile, chosen by ProfileIndicatorCategoryID (the first
    ''' positive value), and only when CreateProfile1 is set. A value of 1 lists profile 1; a value
    ''' of 2 lists profile 2, which also needs CreateProfile2. A primary category above 0 becomes a
    ''' listing with PrimaryListing 1, and every additional category above 0 becomes a non-primary
    ''' listing. All listings are marked for print and web.
    ''' </summary>
    Private Sub CreateListings(ByVal dtWebInput As DataTable, ByVal TransactionConnection As SqlClient.SqlConnection, ByVal TransactionObject As SqlClient.SqlTransaction)
        Try
            If GetResponseCreateProfile1(dtWebInput) Then
                'Create listing for profile 1
                If Not mobj_Profile1 Is Nothing Then
                    If GetResponseProfileIndicatorCategoryID(dtWebInput) = 1 Then
                        Dim _intPrimaryCategoryID As Integer = GetResponsePrimaryCategoryID(dtWebInput)
                        Dim _intPrimarySubCatgeoryID As Integer = GetResponsePrimarySubCategoryID(dtWebInput)
                        'Create listing record for primary record
                        If _intPrimaryCategoryID > 0 Then
                            Dim _tempListing As New IG_Listing
                            _tempListing.ProfileID = mobj_Profile1.ProfileID
                            _tempListing.CategoryID = _intPrimaryCategoryID
                            _tempListing.SubCategoryID = _intPrimarySubCatgeoryID
                            _tempListing.PrimaryListing = 1
                            _tempListing.PrintListing = 1
                            _tempListing.WebListing = 1
                            _tempListing.ChangedBy = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
                            _tempListing.InsertListing(TransactionConnection, TransactionObject)
                        End If

                        'Create listings for additional categories - Primary and additional catgegories
                        'will need to be paired
                        'In theory some additional sub catogories can be zero
                        Dim _intAddSubCat As Integer = 0
                        Dim _intCounter As Integer = 0
                        ' Additional categories and subcategories are paired by position. The
                        ' counter advances on every category, including skipped zeros, so
                        ' positions stay aligned. For example, categories [5, 0, 9] with
                        ' subcategories [7] give listings (5, 7) and (9, 0), because position 2
                        ' has no subcategory.
                        For Each _intCat As Integer In GetResponseAdditionalCategoryIDs(dtWebInput)
                            If _intCat > 0 Then
                                Dim _tempListing2 As New IG_Listing
                                _intAddSubCat = 0
                                If _intCounter < GetResponseAdditionalSubCategoryIDs(dtWebInput).Count Then _intAddSubCat = GetResponseAdditionalSubCategoryIDs(dtWebInput).Item(_intCounter)
                                _tempListing2.ProfileID = mobj_Profile1.ProfileID
                                _tempListing2.CategoryID = _intCat
                                _tempListing2.SubCategoryID = _intAddSubCat
                                _tempListing2.PrimaryListing = 0
                                _tempListing2.PrintListing = 1
                                _tempListing2.WebListing = 1
                                _tempListing2.ChangedBy = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
                                _tempListing2.InsertListing(TransactionConnection, TransactionObject)
                            End If
                            _intCounter += 1
                        Next
                    End If

                End If

                'Create the listing for profile 2
                If Not mobj_Profile2 Is Nothing And GetResponseCreateProfile2(dtWebInput) Then
                    If GetResponseProfileIndicatorCategoryID(dtWebInput) = 2 Then
                        Dim _intPrimaryCategoryID As Integer = GetResponsePrimaryCategoryID(dtWebInput)
                        Dim _intPrimarySubCatgeoryID As Integer = GetResponsePrimarySubCategoryID(dtWebInput)

                        'Create listing record for primary record
                        If _intPrimaryCategoryID > 0 Then
                            Dim _tempListing As New IG_Listing
                            _tempListing.ProfileID = mobj_Profile2.ProfileID
                            _tempListing.CategoryID = _intPrimaryCategoryID
                            _tempListing.SubCategoryID = _intPrimarySubCatgeoryID
                            _tempListing.PrimaryListing = 1
                            _tempListing.PrintListing = 1
                            _tempListing.WebListing = 1
                            _tempListing.ChangedBy = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
                            _tempListing.InsertListing(TransactionConnection, TransactionObject)
                        End If

                        'Create listings for additional categories - Primary and additional catgegories
                        'will need to be paired
                        'In theory some additional sub catogories can be zero
                        Dim _intAddSubCat As Integer = 0
                        Dim _intCounter As Integer = 0
                        For Each _intCat As Integer In GetResponseAdditionalCategoryIDs(dtWebInput)
                            If _intCat > 0 Then
                                Dim _tempListing2 As New IG_Listing
                                _intAddSubCat = 0
                                If _intCounter < GetResponseAdditionalSubCategoryIDs(dtWebInput).Count Then _intAddSubCat = GetResponseAdditionalSubCategoryIDs(dtWebInput).Item(_intCounter)
                                _tempListing2.ProfileID = mobj_Profile2.ProfileID
                                _tempListing2.CategoryID = _intCat
                                _tempListing2.SubCategoryID = _intAddSubCat
                                _tempListing2.PrimaryListing = 0
                                _tempListing2.PrintListing = 1
                                _tempListing2.WebListing = 1
                                _tempListing2.ChangedBy = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
                                _tempListing2.InsertListing(TransactionConnection, TransactionObject)
                            End If
                            _intCounter += 1
                        Next

                    End If
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Copies one answer row onto a profile or one of its addresses. The row is used only when its
    ''' ProfileIndicator, split on commas, contains ProfileIndicatorNumber; otherwise the method
    ''' exits early. So "1,2" passes for both 1 and 2, while an empty indicator or non-numeric parts
    ''' pass for neither. The field name then picks the property, and a missing object is skipped
    ''' rather than created.
    ''' </summary>
    Private Sub SetProfileProperties(ByVal WebInputRow As DataRow, ByVal ProfileObject As SharedClasses.IG_Profile, ByVal ProfileIndicatorNumber As Integer, ByVal MailingAddressObject As SharedClasses.IG_ProfileAddress,
                                     ByVal BillingAddressObject As SharedClasses.IG_ProfileAddress)
        Try
            'Do not process if the WebInput Profile Indicator is not the one passed
            Dim _intIndicatorNum As Integer = 0
            Dim _strIndicatorValue As String
            Dim _bolPassesFilter As Boolean = False

            ' Each part is parsed before it is compared, so stray text such as x is skipped
            ' instead of failing a conversion.
            For Each _strIndicatorValue In WebInputRow("ProfileIndicator").ToString.Split(",".ToCharArray)
                If Integer.TryParse(_strIndicatorValue.Trim, _intIndicatorNum) Then
                    If CInt(_strIndicatorValue.Trim) = ProfileIndicatorNumber Then
                        _bolPassesFilter = True
                        Exit For
                    End If
                End If
            Next

            If _bolPassesFilter = False Then Exit Sub
            'Profile Object items


            Select Case WebInputRow("ProfileFieldName").ToString.Trim.ToUpper
                ' Field names are compared trimmed and in upper case, and a name not listed
                ' changes nothing. Left keeps at most the given number of characters of the
                ' trimmed response, so a 160-character organisation name is stored as its first
                ' 150.
                Case "ORGNAME"
                    If Not ProfileObject Is Nothing Then ProfileObject.OrgName = Left(WebInputRow("Response").ToString.Trim, 150)
                Case "REPORTNAME"
                    If Not ProfileObject Is Nothing Then ProfileObject.ReportName = Left(WebInputRow("Response").ToString.Trim, 150)
                Case "ASF"
                    If Not ProfileObject Is Nothing Then ProfileObject.ASF = Left(WebInputRow("Response").ToString.Trim, 150)
                Case "PREFIX"
                    If Not ProfileObject Is Nothing Then ProfileObject.Prefix = Left(WebInputRow("Response").ToString.Trim, 10)
                Case "FIRSTNAME"
                    If Not ProfileObject Is Nothing Then ProfileObject.FName = Left(WebInputRow("Response").ToString.Trim, 100)
                Case "LASTNAME"
                    If Not ProfileObject Is Nothing Then ProfileObject.LName = Left(WebInputRow("Response").ToString.Trim, 100)
                Case "MI"
                    If Not ProfileObject Is Nothing Then ProfileObject.MI = Left(WebInputRow("Response").ToString.Trim, 10)
                Case "SUFFIX"
                    If Not ProfileObject Is Nothing Then ProfileObject.Suffix = Left(WebInputRow("Response").ToString.Trim, 10)
                ' Plain ADDRESS1 through COUNTRY go onto the profile itself. Only the MAILING- and
                ' BILLING-prefixed names fill the separate address objects that are saved as
                ' address rows.
                Case "ADDRESS1"
                    If Not ProfileObject Is Nothing Then ProfileObject.Address1 = Left(WebInputRow("Response").ToString.Trim, 150)
                Case "ADDRESS2"
                    If Not ProfileObject Is Nothing Then ProfileObject.Address2 = Left(WebInputRow("Response").ToString.Trim, 150)
                Case "CITY"
                    If Not ProfileObject Is Nothing Then ProfileObject.City = Left(WebInputRow("Response").ToString.Trim, 100)
                Case "STATE"
                    If Not ProfileObject Is Nothing Then ProfileObject.State = Left(WebInputRow("Response").ToString.Trim, 50)
                Case "ZIP"
                    If Not ProfileObject Is Nothing Then ProfileObject.Zip = Left(WebInputRow("Response").ToString.Trim, 50)
                Case "ZIPEXT"
                    If Not ProfileObject Is Nothing Then ProfileObject.ZipExt = Left(WebInputRow("Response").ToString.Trim, 10)
                Case "COUNTY"
                    If Not ProfileObject Is Nothing Then ProfileObject.County = Left(WebInputRow("Response").ToString.Trim, 75)
                Case "COUNTRY"
                    If Not ProfileObject Is Nothing Then ProfileObject.Country = Left(WebInputRow("Response").ToString.Trim, 75)

                Case "MAILINGADDRESS1"
                    If Not MailingAddressObject Is Nothing Then MailingAddressObject.Address1 = Left(WebInputRow("Response").ToString.Trim, 150)
                Case "MAILINGADDRESS2"
                    If Not MailingAddressObject Is Nothing Then MailingAddressObject.Address2 = Left(WebInputRow("Response").ToString.Trim, 150)
                Case "MAILINGCITY"
                    If Not MailingAddressObject Is Nothing Then MailingAddressObject.City = Left(WebInputRow("Response").ToString.Trim, 100)
                Case "MAILINGSTATE"
                    If Not MailingAddressObject Is Nothing Then MailingAddressObject.State = Left(WebInputRow("Response").ToString.Trim, 50)
                Case "MAILINGZIP"
                    If Not MailingAddressObject Is Nothing Then MailingAddressObject.Zip = Left(WebInputRow("Response").ToString.Trim, 50)
                Case "MAILINGZIPEXT"
                    If Not MailingAddressObject Is Nothing Then MailingAddressObject.ZipExt = Left(WebInputRow("Response").ToString.Trim, 10)

                Case "BILLINGADDRESS1"
                    If Not BillingAddressObject Is Nothing Then BillingAddressObject.Address1 = Left(WebInputRow("Response").ToString.Trim, 150)
                Case "BILLINGADDRESS2"
                    If Not BillingAddressObject Is Nothing Then BillingAddressObject.Address2 = Left(WebInputRow("Response").ToString.Trim, 150)
                Case "BILLINGCITY"
                    If Not BillingAddressObject Is Nothing Then BillingAddressObject.City = Left(WebInputRow("Response").ToString.Trim, 100)
                Case "BILLINGSTATE"
                    If Not BillingAddressObject Is Nothing Then BillingAddressObject.State = Left(WebInputRow("Response").ToString.Trim, 50)
                Case "BILLINGZIP"
                    If Not BillingAddressObject Is Nothing Then BillingAddressObject.Zip = Left(WebInputRow("Response").ToString.Trim, 50)
                Case "BILLINGZIPEXT"
                    If Not BillingAddressObject Is Nothing Then BillingAddressObject.ZipExt = Left(WebInputRow("Response").ToString.Trim, 10)

                Case "WORKPHONE"
                    If Not ProfileObject Is Nothing Then ProfileObject.WorkPhone = Left(WebInputRow("Response").ToString.Trim, 50)
                Case "HOMEPHONE"
                    If Not ProfileObject Is Nothing Then ProfileObject.HomePhone = Left(WebInputRow("Response").ToString.Trim, 50)
                Case "PHONEDEFAULT"
                    If Not ProfileObject Is Nothing Then ProfileObject.PhoneDefault = Left(WebInputRow("Response").ToString.Trim, 20)
                Case "CELLPHONE"
                    If Not ProfileObject Is Nothing Then ProfileObject.CellPhone = Left(WebInputRow("Response").ToString.Trim, 50)
                Case "EXT"
                    If Not ProfileObject Is Nothing Then ProfileObject.Ext = Left(WebInputRow("Response").ToString.Trim, 50)

                ' Category rows are read by the listing helpers from their CategoryID and
                ' SubCategoryID columns, not from the response text.
                Case "PRIMARYCATEGORY" 'Not used here
                Case "PRIMARYSUBCATEGORY" 'Not used here
                Case "ADDITIONALCATEGORY" 'Not used here
                Case "ADDITIONALSUBCATEGORY" 'Not used here
                Case "EMAIL"
                    If Not ProfileObject Is Nothing Then ProfileObject.Email = Left(WebInputRow("Response").ToString.Trim, 150)
                Case "WEBSITE"
                    If Not ProfileObject Is Nothing Then ProfileObject.Website = Left(WebInputRow("Response").ToString.Trim, 150)
                Case "FAX"
                    If Not ProfileObject Is Nothing Then ProfileObject.Fax = Left(WebInputRow("Response").ToString.Trim, 50)
                Case "EMPLOYEESFT"
                    ' The count is set only when the response parses as a whole number, with
                    ' _intIndicatorNum reused as the parse target; otherwise the property keeps
                    ' its previous value.
                    If Not ProfileObject Is Nothing Then If Integer.TryParse(WebInputRow("Response").ToString.Trim, _intIndicatorNum) Then ProfileObject.EmployeesFT = CInt(WebInputRow("Response").ToString.Trim)
                Case "EMPLOYEESPT"
                    If Not ProfileObject Is Nothing Then If Integer.TryParse(WebInputRow("Response").ToString.Trim, _intIndicatorNum) Then ProfileObject.EmployeesPT = CInt(WebInputRow("Response").ToString.Trim)

                Case "USERNAME"
                    If Not ProfileObject Is Nothing Then ProfileObject.Username = Left(WebInputRow("Response").ToString.Trim, 50)
                Case "PASSWORD"
                    If Not ProfileObject Is Nothing Then ProfileObject.Password = Left(WebInputRow("Response").ToString.Trim, 50)
                Case "GENDER"
                    If Not ProfileObject Is Nothing Then ProfileObject.Gender = Left(WebInputRow("Response").ToString.Trim, 50)
                Case "TITLE"
                    If Not ProfileObject Is Nothing Then ProfileObject.Title = Left(WebInputRow("Response").ToString.Trim, 50)
                Case "BIRTHDATE"
                    If Not ProfileObject Is Nothing Then ProfileObject.BirthDate = Left(WebInputRow("Response").ToString.Trim, 50)
                Case "PREFERREDCONTACT"
                    If Not ProfileObject Is Nothing Then ProfileObject.PreferredContact = Left(WebInputRow("Response").ToString.Trim, 50)

            End Select
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Fills the bill-to and ship-to addresses and names of a new invoice. Billing address fields
    ''' come from the card columns, and shipping fields come from the plain ADDRESS1 through ZIPEXT
    ''' answer rows. Whichever side wins is copied to the other. Names come from the ORGNAME row or
    ''' the person-name rows, depending on ThisIsAnOrganization.
    ''' </summary>
    Private Sub SetInvoiceProperties(ByVal dtWebInput As DataTable, ByVal InvoiceObject As SharedClasses.IG_Invoice, ByVal ThisIsAnOrganization As Boolean, ByVal TransactionConnection As SqlClient.SqlConnection, ByVal TransactionObject As SqlClient.SqlTransaction)
        Try
            ' Begin by getting the Billing (address fields starting with CreditCardAddress) ...
            Dim _webBA1 As String = GetResponseCreditCardAddress1(dtWebInput)
            Dim _webBA2 As String = GetResponseCreditCardAddress2(dtWebInput)
            Dim _webBCity As String = GetResponseCreditCardCity(dtWebInput)
            Dim _webBState As String = GetResponseCreditCardState(dtWebInput)
            Dim _webBZip As String = GetResponseCreditCardZip(dtWebInput)
            Dim _webBZipExt As String = GetResponseCreditCardZipExt(dtWebInput)

            Dim _webBName As String = GetResponseCreditCardName(dtWebInput)


            ' Need to check that we have valid billing data.  If not, ...
            ' Attempt to get the shipping...
            Dim _webSA1 As String = BelreNo.DataTableExtensions.GetField(dtWebInput, "Response", "ProfileFieldName", "ADDRESS1")
            Dim _webSA2 As String = BelreNo.DataTableExtensions.GetField(dtWebInput, "Response", "ProfileFieldName", "ADDRESS2")
            Dim _webSCity As String = BelreNo.DataTableExtensions.GetField(dtWebInput, "Response", "ProfileFieldName", "CITY")
            Dim _webSState As String = BelreNo.DataTableExtensions.GetField(dtWebInput, "Response", "ProfileFieldName", "STATE")
            Dim _webSZip As String = BelreNo.DataTableExtensions.GetField(dtWebInput, "Response", "ProfileFieldName", "ZIP")
            Dim _webSZipExt As String = BelreNo.DataTableExtensions.GetField(dtWebInput, "Response", "ProfileFieldName", "ZIPEXT")

            ' Name fields used for the bill to / ship to names
            Dim _webOrgName As String = BelreNo.DataTableExtensions.GetField(dtWebInput, "Response", "ProfileFieldName", "ORGNAME")
            Dim _webReportName As String = BelreNo.DataTableExtensions.GetField(dtWebInput, "Response", "ProfileFieldName", "REPORTNAME")
            Dim _webPrefix As String = BelreNo.DataTableExtensions.GetField(dtWebInput, "Response", "ProfileFieldName", "PREFIX")
            Dim _webFName As String = BelreNo.DataTableExtensions.GetField(dtWebInput, "Response", "ProfileFieldName", "FIRSTNAME")
            Dim _webLName As String = BelreNo.DataTableExtensions.GetField(dtWebInput, "Response", "ProfileFieldName", "LASTNAME")
            Dim _webSuffix As String = BelreNo.DataTableExtensions.GetField(dtWebInput, "Response", "ProfileFieldName", "SUFFIX")

            ' Now, if we have valid billing/shipping info, either from billing or shipping or both, then 
            ' set the required values to be the same!
            If String.IsNullOrWhiteSpace(_webSA1) AndAlso Not String.IsNullOrWhiteSpace(_webBA1) Then
                ' fill in shipping with billing
                _webSA1 = _webBA1
                _webSA2 = _webBA2
                _webSCity = _webBCity
                _webSState = _webBState
                _webSZip = _webBZip
                _webSZipExt = _webBZipExt
            Else
                ' fill in billing with shipping
                _webBA1 = _webSA1
                _webBA2 = _webSA2
                _webBCity = _webSCity
                _webBState = _webSState
                _webBZip = _webSZip
                _webBZipExt = _webSZipExt
            End If

            ' By this point billing and shipping hold the same values. Billing is kept only when
            ' shipping Address1 is blank and billing Address1 is not; in every other case shipping
            ' overwrites billing. For example, card address A and answer address B both become B,
            ' and when both are blank both sides stay blank.
            InvoiceObject.BillToAddress1 = _webBA1
            InvoiceObject.BillToAddress2 = _webBA2
            InvoiceObject.BillToCity = _webBCity
            InvoiceObject.BillToState = _webBState
            InvoiceObject.BillToZip = _webBZip
            InvoiceObject.BillToZipExt = _webBZipExt
            InvoiceObject.ShipToAddress1 = _webSA1
            InvoiceObject.ShipToAddress2 = _webSA2
            InvoiceObject.ShipToCity = _webSCity
            InvoiceObject.ShipToState = _webSState
            InvoiceObject.ShipToZip = _webSZip
            InvoiceObject.ShipToZipExt = _webSZipExt

            ' Organisations are billed and shipped under the org name. Attention is set to the
            ' ReportName of the main related profile of profile 1, even when the billing indicator
            ' chose profile 2, and is not assigned when no such relation exists.
            If ThisIsAnOrganization Then
                InvoiceObject.BillToName = _webOrgName
                InvoiceObject.ShipToName = _webOrgName
                Dim _dtPrincipal As New DataTable
                Dim _obj_PrinParent As New IG_ProfileRelation
                _dtPrincipal = _obj_PrinParent.GetMainRelatedProfile(mobj_Profile1.ProfileID, TransactionConnection, TransactionObject)

                If _dtPrincipal.Rows.Count > 0 Then InvoiceObject.Attention = _dtPrincipal.Rows(0).Item("ReportName").ToString.Trim
            Else
                'we are not an organization
                InvoiceObject.BillToName = (_webPrefix & " " & _webFName & " " & _webLName & " " & _webSuffix).Trim
                ' Individuals get prefix, first, last and suffix joined with single spaces and
                ' trimmed only at the ends, so an empty middle part leaves a double space. For
                ' example, prefix P, an empty first name and last name L give "P  L".
                InvoiceObject.ShipToName = (_webPrefix & " " & _webFName & " " & _webLName & " " & _webSuffix).Trim
                InvoiceObject.Attention = (_webPrefix & " " & _webFName & " " & _webLName & " " & _webSuffix).Trim
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Fills the billing address of a payment header, an invoice payment, or both, whichever is
    ''' passed. Each card address field is used when present. A blank one falls back, field by
    ''' field, to the first non-empty answer row with the matching plain field name. For example, an
    ''' empty card city with a CITY answer of X gives billing city X, while a filled card zip is
    ''' kept.
    ''' </summary>
    Private Sub SetPaymentProperties(ByVal dtWebInput As DataTable, Optional ByVal PaymentHeaderObject As SharedClasses.IG_PaymentHeader = Nothing, Optional ByVal InvoicePaymentObject As SharedClasses.IG_InvoicePayment = Nothing)
        Try

            ' Begin by getting the Billing (address fields starting with CreditCardAddress) ...
            Dim _webBA1 As String = GetResponseCreditCardAddress1(dtWebInput)
            Dim _webBA2 As String = GetResponseCreditCardAddress2(dtWebInput)
            Dim _webBCity As String = GetResponseCreditCardCity(dtWebInput)
            Dim _webBState As String = GetResponseCreditCardState(dtWebInput)
            Dim _webBZip As String = GetResponseCreditCardZip(dtWebInput)
            Dim _webBZipExt As String = GetResponseCreditCardZipExt(dtWebInput)

            Dim _webBName As String = GetResponseCreditCardName(dtWebInput)

            'Fall back to the profile fields set in the web input module when the billing fields are empty
            '*************
            Dim _strPayPrefix As String, _strPayFName As String, _strPayLName As String, _strPaySuffix As String

            _strPayPrefix = ""
            _strPayFName = ""
            _strPayLName = ""
            _strPaySuffix = ""

            ' Only the first non-empty answer for each field is taken, because later rows find the
            ' variable already filled.
            For Each row As DataRow In dtWebInput.Rows

                Select Case row("ProfileFieldName").ToString.Trim.ToUpper
                    Case "ORGNAME"
                        If _webBName.Trim = String.Empty Then _webBName = Left(row("Response").ToString.Trim, 150)
                    Case "REPORTNAME"
                        If _webBName.Trim = String.Empty Then _webBName = Left(row("Response").ToString.Trim, 150)
                    Case "PREFIX"
                        If _strPayPrefix.Trim = String.Empty Then _strPayPrefix = Left(row("Response").ToString.Trim, 10)
                    Case "FIRSTNAME"
                        If _strPayFName.Trim = String.Empty Then _strPayFName = Left(row("Response").ToString.Trim, 100)
                    Case "LASTNAME"
                        If _strPayLName.Trim = String.Empty Then _strPayLName = Left(row("Response").ToString.Trim, 100)
                    Case "SUFFIX"
                        If _strPaySuffix.Trim = String.Empty Then _strPaySuffix = Left(row("Response").ToString.Trim, 10)

                    Case "ADDRESS1"
                        If _webBA1.Trim = String.Empty Then _webBA1 = Left(row("Response").ToString.Trim, 150)
                    Case "ADDRESS2"
                        If _webBA2.Trim = String.Empty Then _webBA2 = Left(row("Response").ToString.Trim, 150)
                    Case "CITY"
                        If _webBCity.Trim = String.Empty Then _webBCity = Left(row("Response").ToString.Trim, 100)
                    Case "STATE"
                        If _webBState.Trim = String.Empty Then _webBState = Left(row("Response").ToString.Trim, 50)
                    Case "ZIP"
                        If _webBZip.Trim = String.Empty Then _webBZip = Left(row("Response").ToString.Trim, 50)
                    Case "ZIPEXT"
                        If _webBZipExt.Trim = String.Empty Then _webBZipExt = Left(row("Response").ToString.Trim, 10)
                End Select

            Next
            '****************

            If Not PaymentHeaderObject Is Nothing Then
                PaymentHeaderObject.BillingAddress1 = _webBA1
                PaymentHeaderObject.BillingAddress2 = _webBA2
                PaymentHeaderObject.BillingCity = _webBCity
                PaymentHeaderObject.BillingState = _webBState
                PaymentHeaderObject.BillingZip = _webBZip
                PaymentHeaderObject.BillingZipExt = _webBZipExt
            End If
            If Not InvoicePaymentObject Is Nothing Then
                InvoicePaymentObject.BillingAddress1 = _webBA1
                InvoicePaymentObject.BillingAddress2 = _webBA2
                InvoicePaymentObject.BillingCity = _webBCity
                InvoicePaymentObject.BillingState = _webBState
                InvoicePaymentObject.BillingZip = _webBZip
                InvoicePaymentObject.BillingZipExt = _webBZipExt
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Returns the upper-case ProfileFieldName values that map to profile data, in a fixed order.
    ''' SetProfileProperties also handles names missing from this list, such as COUNTY, COUNTRY,
    ''' CELLPHONE, EXT, PHONEDEFAULT and PREFERREDCONTACT. The two must be kept in step by hand when
    ''' a field is added.
    ''' </summary>
    Public Function GetValidProfileFieldNames() As ArrayList
        Dim myNames As New ArrayList
        Try
            'ProfileField NAMES (not all web input values map to profile input fields)
            myNames.Add("ORGNAME")
            myNames.Add("REPORTNAME")
            myNames.Add("ASF")
            myNames.Add("PREFIX")
            myNames.Add("FIRSTNAME")
            myNames.Add("LASTNAME")
            myNames.Add("SUFFIX")
            myNames.Add("ADDRESS1")
            myNames.Add("ADDRESS2")
            myNames.Add("CITY")
            myNames.Add("STATE")
            myNames.Add("ZIP")
            myNames.Add("ZIPEXT")
            myNames.Add("MAILINGADDRESS1")
            myNames.Add("MAILINGADDRESS2")
            myNames.Add("MAILINGCITY")
            myNames.Add("MAILINGSTATE")
            myNames.Add("MAILINGZIP")
            myNames.Add("MAILINGZIPEXT")
            myNames.Add("BILLINGADDRESS1")
            myNames.Add("BILLINGADDRESS2")
            myNames.Add("BILLINGCITY")
            myNames.Add("BILLINGSTATE")
            myNames.Add("BILLINGZIP")
            myNames.Add("BILLINGZIPEXT")
            myNames.Add("WORKPHONE")
            myNames.Add("HOMEPHONE")
            myNames.Add("PRIMARYCATEGORY")
            myNames.Add("PRIMARYSUBCATEGORY")
            myNames.Add("ADDITIONALCATEGORY")
            myNames.Add("ADDITIONALSUBCATEGORY")
            myNames.Add("EMAIL")
            myNames.Add("WEBSITE")
            myNames.Add("FAX")
            myNames.Add("EMPLOYEESFT")
            myNames.Add("EMPLOYEESPT")
            myNames.Add("USERNAME")
            myNames.Add("PASSWORD")
            myNames.Add("EMPLOYEESFT")
            myNames.Add("GENDER")
            myNames.Add("TITLE")
            myNames.Add("BIRTHDATE")

        Catch ex As Exception
            Throw ex
        End Try

        Return myNames
    End Function

    Private Function PossibleDuplicates(ByVal ProfileObject As SharedClasses.IG_Profile, ByVal TransactionObject As SqlClient.SqlTransaction, ByVal TransactionConnection As SqlClient.SqlConnection) As Boolean
        Dim _bolReturnCancel As Boolean = False

        Try

            Dim _arrProfileIDs As New ArrayList
            _arrProfileIDs = ProfileObject.PossibleDuplicateProfileIDs(ProfileObject.ReportName.Replace("'", ""), ProfileObject.HomePhone.Replace("'", ""), ProfileObject.WorkPhone.Replace("'", ""), TransactionObject, TransactionConnection)

            If _arrProfileIDs.Count > 0 Then
                If _arrProfileIDs.Count = 1 And CInt(_arrProfileIDs(0)) = 0 Then
                    'Do nothing - this should not happen

                Else
                    Dim _frmDupCheck As New frmProfileDupCheck

                    'Add items in _arrProfileIDs to the datagrid and open the frmProfileDupCheck form modal
                    For i As Integer = 0 To _arrProfileIDs.Count - 1 Step 1
                        _frmDupCheck.AddProfileID(_arrProfileIDs(i))
                    Next

                    _frmDupCheck.WindowState = FormWindowState.Normal
                    _frmDupCheck.StartPosition = FormStartPosition.CenterScreen
                    _frmDupCheck.SetTransaction(TransactionObject, TransactionConnection)
                    _frmDupCheck.ShowDialog()

                    If _frmDupCheck.DialogResult = Windows.Forms.DialogResult.Cancel Then
                        'Cancel process and close all windows
                        _bolReturnCancel = True
                    End If
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return _bolReturnCancel
    End Function

    ''' <summary>
    ''' Creates at most one invoice for the response, with one line per priced revenue item. For
    ''' credit card payment types it also creates one payment header and one invoice payment per
    ''' line. The customer is profile 1 or profile 2, chosen by ProfileIndicatorBilling, falling
    ''' back to the anonymous profile from settings. The invoice number and payment header ID are
    ''' written back to the WebInput rows, which blocks a second run and deletion of the response.
    ''' </summary>
    Private Sub CreateInvoiceAndPayment(ByVal dtWebInput As DataTable, ByVal TransactionConnection As SqlClient.SqlConnection, ByVal TransactionObject As SqlClient.SqlTransaction)
        Try
            ' A response that already has an invoice number stops here with a message and an
            ' exception, which the caller reports as a failed step.
            If dtWebInput.Rows(0).Item("WC_InvoiceNum") > 0 Then
                MessageBox.Show("Invoice Number " & dtWebInput.Rows(0).Item("WC_InvoiceNum").ToString & ") has already been created for ResponseID " & dtWebInput.Rows(0).Item("ResponseID").ToString, "Error")
                Throw New Exception("An Invoice (Invoice Number " & dtWebInput.Rows(0).Item("WC_InvoiceNum").ToString & ") has already been created for ResponseID " & dtWebInput.Rows(0).Item("ResponseID").ToString)
            End If

            Dim mobj_tempIGdata As New IG_Data("")
            Dim int_ProfileID As Integer = 0
            Dim bol_CustomerIsOrg As Boolean = False

            ' Indicator 1 bills profile 1; every other value, including 0 when no row sets it,
            ' bills profile 2.
            If GetResponseProfileIndicatorBilling(dtWebInput) = 1 Then
                'Setting of profile here
                int_ProfileID = mobj_Profile1.ProfileID
                If GetResponseProfile1IsOrg(dtWebInput) Then
                    bol_CustomerIsOrg = True
                End If
            Else
                int_ProfileID = mobj_Profile2.ProfileID
                If GetResponseProfile2IsOrg(dtWebInput) Then
                    bol_CustomerIsOrg = True
                End If
            End If

            ' A customer ID of 0, meaning the chosen profile was not saved, falls back to the
            ' Revenue_AnnonymousProfileID setting. When that is not above 0 either, the invoice is
            ' refused.
            If int_ProfileID = 0 Then
                Dim _settings As New IG_Settings
                _settings.GetSettingsData()

                If _settings.GetSettingsValue("Revenue_AnnonymousProfileID") > 0 Then
                    int_ProfileID = _settings.GetSettingsValue("Revenue_AnnonymousProfileID")
                End If
                If int_ProfileID = 0 Then
                    Throw New Exception("A ProfileID of 0 is invalid.  If this data relates to an annonymous Profile be sure to set the Annonymous ProfileID in the settings area.")
                End If
            End If


            ' Short date in the en-US culture set by the constructor, month first. It is reused as
            ' the date of the invoice and payments, and parsed back for the line dates.
            Dim dateNow As String = Date.Now.ToShortDateString
            Dim int_InvoiceNumber As Integer = 0
            Dim int_PaymentHeaderID As Integer = 0

            ' Payment type and card data are taken once, from the first rows that carry them, and
            ' every payment created below shares them.
            Dim int_PaymentType As Integer = GetResponsePaymentTypeID(dtWebInput)
            Dim _strPayPhone As String = GetResponseCreditCardPhoneNumber(dtWebInput)
            Dim _strPayCCNumber As String = GetResponseCreditCardNumber(dtWebInput)
            Dim _strPayCCName As String = GetResponseCreditCardName(dtWebInput)
            Dim _strPayCCValidThrough As String = GetResponseCreditCardValidThrough(dtWebInput)
            Dim _strPayCCPIN As String = GetResponseCreditCardPIN(dtWebInput)
            Dim _strPayCCType As String = GetResponseCreditCardType(dtWebInput)


            'Create invoice only if the create invoice setting is 1
            If GetResponseCreateInvoice(dtWebInput) And GetResponseRevenueItemNumbers(dtWebInput).Count > 0 Then

                If dtWebInput.Rows(0).Item("WC_InvoiceNum") > 0 Then
                    Throw New Exception("An Invoice (Invoice Number " & dtWebInput.Rows(0).Item("WC_InvoiceNum").ToString & ") has already been created for ResponseID " & dtWebInput.Rows(0).Item("ResponseID").ToString)
                End If

                ' Reached only when CreateInvoice is set and at least one row has both ItemNum and
                ' Price above 0.
                Dim invoiceObject As New SharedClasses.IG_Invoice

                'Set invoice fields
                Call SetInvoiceProperties(dtWebInput, invoiceObject, bol_CustomerIsOrg, TransactionConnection, TransactionObject)

                invoiceObject.AmountPaid = 0
                invoiceObject.BatchCreation = ""
                invoiceObject.BatchPosting = ""
                invoiceObject.ChangedBy = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
                invoiceObject.DateChanged = dateNow
                invoiceObject.DateCreated = dateNow
                invoiceObject.InvoiceDate = dateNow
                invoiceObject.DateDue = dateNow
                invoiceObject.ProfileID = int_ProfileID
                ' InsertInvoice assigns the invoice number, which the lines, the payments and the
                ' WebInput back-link all use.
                invoiceObject.InsertInvoice(TransactionConnection, TransactionObject)
                int_InvoiceNumber = invoiceObject.InvoiceNumber

                UpdateWebInputWCInvoiceNumber(dtWebInput.Rows(0).Item("ResponseID"), int_InvoiceNumber, TransactionConnection, TransactionObject)

                'Call Create Invoice Line Item for each revenue item/ price combination.  The
                'two arrays will need to be used together as a pair
                'Also - for each revenue item and price pair call making a Payment - Payment has to be first
                Dim obj_invoiceLineItem As New IG_InvoiceLineItem
                Dim int_LineCounter As Integer = 0
                Dim _revMgr As New BelreNo.WC_RevenueItemManager
                ' Item numbers and prices are paired by position: the n-th item number takes the
                ' n-th price. The item list keeps rows where ItemNum and Price are both above 0,
                ' while the price list keeps every row with Price above 0. The pairing therefore
                ' lines up row for row only when every priced row also has an item number.
                For Each _intItemsNum As Integer In GetResponseRevenueItemNumbers(dtWebInput)
                    'check if revenue object is > 0 then it is not a dummy line
                    'used to make sure no blank line items exist
                    If _intItemsNum > 0 Then

                        'Case where there are more revenue item values than price values
                        If GetResponsePrices(dtWebInput).Item(int_LineCounter) Is Nothing Then
                            Throw New Exception("An error has occurred trying to set the line item price.  This could be due to the fact that there are multiple revenue item numbers set in the webinput form, and fewer price values set.")
                        Else
                            ' Prices are collected as Double and converted to Decimal here.
                            Dim _decPrice As Decimal = GetResponsePrices(dtWebInput).Item(int_LineCounter)

                            Dim _newLineItem As New IG_InvoiceLineItem
                            _newLineItem.Amount = _decPrice
                            _newLineItem.ItemNum = _intItemsNum
                            ' The short date is parsed back and written zero-padded, so M/d/yyyy
                            ' becomes MM/dd/yyyy.
                            _newLineItem.ApplyDate = (Date.Parse(dateNow)).ToString("MM/dd/yyyy")
                            _newLineItem.DateChanged = (Date.Parse(dateNow)).ToString("MM/dd/yyyy")
                            _newLineItem.DateCreated = (Date.Parse(dateNow)).ToString("MM/dd/yyyy")
                            _newLineItem.InvoiceNum = int_InvoiceNumber
                            _newLineItem.Quantity = 1
                            _newLineItem.Discount_ItemNum = 0

                            ' next we set the thing from the revnue item so it displays correctly!
                            Dim tmpRevItem As WelviNo.WC_RevenueItem = _revMgr.GetRevenueItem(_intItemsNum)
                            If Not (tmpRevItem Is Nothing) Then
                                _newLineItem.ItemName = tmpRevItem.ItemName
                                _newLineItem.Descr = tmpRevItem.Descr
                                ' A revenue item with a default service period gets a period that
                                ' starts today and ends DefaultServicePeriodDays - 1 days later,
                                ' so both ends count. For example, 365 days gives an end date 364
                                ' days after the start. For four-digit years, the yyy pattern
                                ' prints the same as yyyy.
                                If tmpRevItem.DefaultServicePeriodDays > 0 Then
                                    ' set the service period dates if the record calls for that
                                    _newLineItem.ServicePeriod_StartDate = Date.Today.ToString("MM/dd/yyy")
                                    _newLineItem.ServicePeriod_EndDate = Date.Today.AddDays(tmpRevItem.DefaultServicePeriodDays - 1).ToString("MM/dd/yyy")
                                End If
                            End If

                            ' Now we insert the new line item
                            _newLineItem.InsertInvoiceLineItem(TransactionConnection, TransactionObject, True)

                            ' Payment information has moved to inside the line item loop.
                            ' This is because we don't know if they have more than one payment and line item.
                            ' For each payment created on that line item, we do this code again!
                            Dim mgr As New BelreNo.WC_PaymentTypesManager()

                            ' The payment type is looked up again for every line. A payment is
                            ' made only when CreatePayment is set, the type ID is positive, the
                            ' type exists and it is marked as a credit card type. Any other type
                            ' leaves the invoice without payments.
                            Dim ptypeCore As WelviNo.WC_PaymentTypes = mgr.GetPaymentTypesList(New List(Of Integer)({int_PaymentType})).FirstOrDefault
                            'if statement to create payment, create payment headers and invoice
                            If GetResponseCreatePayment(dtWebInput) AndAlso int_PaymentType > 0 AndAlso Not ptypeCore Is Nothing AndAlso ptypeCore.CreditCardType Then
                                ' The first qualifying line creates the payment header, with that
                                ' line's price as its amount, and writes the header ID back to the
                                ' WebInput rows. Later lines reuse the header ID.
                                Dim bolIsFirstPayment As Boolean = (int_PaymentHeaderID = 0)
                                Dim _paymentHeader As New IG_PaymentHeader
                                With _paymentHeader
                                    If bolIsFirstPayment Then
                                        SetPaymentProperties(dtWebInput, PaymentHeaderObject:=_paymentHeader)
                                        'Be careful here!! Amount on the parent Payment Header can currently be not equal to the total
                                        'of the Applied payment lines.  This should be fixed in a future version.  If this is changed to make sure the 'AMOUNT'
                                        'below equals the sum of payment applied, the payent header amount MUST be updated as this variable is used
                                        'to make the payment line as well!!!

                                        ' notice here that we use the Revenue item price (_decPrice), not the lineitem amount (which is blank)
                                        .Amount = _decPrice
                                        .PaymentDate = dateNow


                                        .DateChanged = dateNow
                                        .DateCreated = dateNow
                                        .PaymentTypeID = int_PaymentType
                                        .ProfileID = int_ProfileID
                                        .ChangedBy = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
                                        .NameOnCard = _strPayCCName
                                        .CreditCardNumber = _strPayCCNumber
                                        .ValidThrough = _strPayCCValidThrough
                                        .PIN = _strPayCCPIN
                                        .PhoneNum = _strPayPhone
                                        .PaymentSource = "Web"
                                        .BatchCreation = ""
                                        .BatchPosting = ""
                                        .ApplyDate = dateNow
                                        .TypeOfCard = _strPayCCType
                                        'NOTE - assumes only one payment header per invoice
                                        'Insert payment header record here
                                        .InsertPaymentHeader(TransactionConnection, TransactionObject)

                                        int_PaymentHeaderID = .PaymentHeaderID
                                        UpdateWebInputWCPaymentHeaderID(dtWebInput.Rows(0).Item("ResponseID"), int_PaymentHeaderID, TransactionConnection, TransactionObject)
                                    End If

                                    ' Every qualifying line gets its own invoice payment for that
                                    ' line's price, tied to the header and to the line item number
                                    ' set by the line insert. For the second and later payments,
                                    ' the header amount is refreshed through
                                    ' UpdatePaymentHeaderAmountAfterInvoicePaymentChange. For
                                    ' example, with prices 20 and 30, the header starts at 20 and
                                    ' is updated after the payment of 30 is inserted.
                                    Dim _invoicePayment As New IG_InvoicePayment
                                    With _invoicePayment

                                        SetPaymentProperties(dtWebInput, InvoicePaymentObject:=_invoicePayment)
                                        .PaymentHeaderID = int_PaymentHeaderID
                                        .Amount = _decPrice
                                        .PaymentDate = dateNow
                                        .DateChanged = dateNow
                                        .DateCreated = dateNow
                                        .InvoiceNum = int_InvoiceNumber
                                        .InvoiceLineItemID = _newLineItem.LineItemNum
                                        .Notes = ""
                                        .PaymentTypeID = int_PaymentType
                                        .PaymentSource = "Web"
                                        .Refno = ""
                                        .ProfileID = int_ProfileID
                                        .CheckNum = ""
                                        .ChangedBy = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
                                        .CreditCardNumber = _strPayCCNumber
                                        .ValidThrough = _strPayCCValidThrough
                                        .NameOnCard = _strPayCCName
                                        .PIN = _strPayCCPIN
                                        .PhoneNum = _strPayPhone
                                        .BatchCreation = ""
                                        .BatchPosting = ""
                                        .ApplyDate = dateNow
                                        .AppliedFromUnappliedPaymentID = 0
                                        'Insert invoice payment record here
                                        .InsertInvoicePayment(TransactionConnection, TransactionObject)
                                        'This code assumes an invoice for the web input columns
                                        '(these columns will be optional in the future)
                                        If bolIsFirstPayment = False Then
                                            'Increare by the amount of this payment
                                            _paymentHeader.UpdatePaymentHeaderAmountAfterInvoicePaymentChange(int_PaymentHeaderID, TransactionConnection, TransactionObject)
                                        End If
                                    End With 'IG_InvoicePayment
                                End With 'IG_PaymentHeader
                            End If
                            ' The counter moves only for processed lines, and the item list holds
                            ' only positive item numbers, so the counter equals the current item's
                            ' position in that list.
                            int_LineCounter = int_LineCounter + 1
                        End If
                    End If
                Next

                ' end of this part was moved out of the loop to be after the invoice creation!
                With invoiceObject
                    'Call update total cost
                    .UpdateTotalCostField(int_InvoiceNumber, TransactionConnection, TransactionObject)
                    'Call update profile amount field
                    .UpdateAmountPaidField(int_InvoiceNumber, TransactionConnection, TransactionObject)
                End With

            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    'I will need the ability to update/get the Web Input row when adding
    'The call to the DB in many cases LIKE this will be on row's with a lot of different
    'datapoints in them
    Private Function GetProfileFieldValue(ByVal FieldName As String, ByVal WebInputDataTable As DataTable, ByVal ExpectedType As SharedClasses.IG_Data.ExpectedType) As Object
        'Get the entire web input row as a datatable for ProfileFieldName = FieldName
        'get the reponse of the row and assign it to the correct variable

        Dim _objReturnValue As Object = Nothing
        Dim _data As IG_Data = Nothing

        Try
            _data = New IG_Data("")

            For Each _row As DataRow In WebInputDataTable.Rows
                If _row("ProfileFieldName").ToString.ToUpper.Trim = FieldName.ToUpper.Trim Then
                    If _row("Response").ToString.Trim = String.Empty Then
                        _objReturnValue = _data.GetObjectDefaultValue(ExpectedType)
                    Else
                        _objReturnValue = _row("Response")
                    End If
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return _objReturnValue
    End Function

    ''' <summary>
    ''' Returns the trimmed CreditCardNumber of the first row that has one, or an empty string when
    ''' no row does. The card helpers below follow the same pattern for their own columns, so only
    ''' one row per response needs to carry each card value.
    ''' </summary>
    Private Function GetResponseCreditCardNumber(ByVal WebInputDataTable As DataTable) As String
        Dim _strReturnValue As String = ""
        Dim _data As IG_Data = Nothing

        Try
            _data = New IG_Data("")

            For Each _row As DataRow In WebInputDataTable.Rows
                If Not _row("CreditCardNumber").ToString.Trim = String.Empty Then
                    _strReturnValue = _row("CreditCardNumber").ToString.Trim
                    Exit For
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return _strReturnValue
    End Function

    ''' <summary>
    ''' First non-empty CreditCardPIN, copied to the payment header and to each invoice payment.
    ''' </summary>
    Private Function GetResponseCreditCardPIN(ByVal WebInputDataTable As DataTable) As String
        Dim _strReturnValue As String = ""
        Dim _data As IG_Data = Nothing

        Try
            _data = New IG_Data("")

            For Each _row As DataRow In WebInputDataTable.Rows
                If Not _row("CreditCardPIN").ToString.Trim = String.Empty Then
                    _strReturnValue = _row("CreditCardPIN").ToString.Trim
                    Exit For
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return _strReturnValue
    End Function

    ''' <summary>
    ''' First non-empty CreditCardValidThrough, copied as text to both payment records.
    ''' </summary>
    Private Function GetResponseCreditCardValidThrough(ByVal WebInputDataTable As DataTable) As String
        Dim _strReturnValue As String = ""
        Dim _data As IG_Data = Nothing

        Try
            _data = New IG_Data("")

            For Each _row As DataRow In WebInputDataTable.Rows
                If Not _row("CreditCardValidThrough").ToString.Trim = String.Empty Then
                    _strReturnValue = _row("CreditCardValidThrough").ToString.Trim
                    Exit For
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return _strReturnValue
    End Function

    ''' <summary>
    ''' First non-empty CreditCardName, used as the name on card for payments.
    ''' </summary>
    Public Function GetResponseCreditCardName(ByVal WebInputDataTable As DataTable) As String
        Dim _strReturnValue As String = ""
        Dim _data As IG_Data = Nothing

        Try
            _data = New IG_Data("")

            For Each _row As DataRow In WebInputDataTable.Rows
                If Not _row("CreditCardName").ToString.Trim = String.Empty Then
                    _strReturnValue = _row("CreditCardName").ToString.Trim
                    Exit For
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return _strReturnValue
    End Function

    ''' <summary>
    ''' First non-empty CreditCardAddress1. Payments use it whenever present; the invoice uses it
    ''' only when the answer rows have no ADDRESS1, following the rule in SetInvoiceProperties.
    ''' </summary>
    Public Function GetResponseCreditCardAddress1(ByVal WebInputDataTable As DataTable) As String
        Dim _strReturnValue As String = ""
        Dim _data As IG_Data = Nothing

        Try
            _data = New IG_Data("")

            For Each _row As DataRow In WebInputDataTable.Rows
                If Not _row("CreditCardAddress1").ToString.Trim = String.Empty Then
                    _strReturnValue = _row("CreditCardAddress1").ToString.Trim
                    Exit For
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return _strReturnValue
    End Function

    ''' <summary>
    ''' First non-empty CreditCardAddress2, which follows Address1 through the same billing and
    ''' shipping rules.
    ''' </summary>
    Public Function GetResponseCreditCardAddress2(ByVal WebInputDataTable As DataTable) As String
        Dim _strReturnValue As String = ""
        Dim _data As IG_Data = Nothing

        Try
            _data = New IG_Data("")

            For Each _row As DataRow In WebInputDataTable.Rows
                If Not _row("CreditCardAddress2").ToString.Trim = String.Empty Then
                    _strReturnValue = _row("CreditCardAddress2").ToString.Trim
                    Exit For
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return _strReturnValue
    End Function

    ''' <summary>
    ''' First non-empty CreditCardCity; a blank result makes SetPaymentProperties fall back to the
    ''' CITY answer.
    ''' </summary>
    Public Function GetResponseCreditCardCity(ByVal WebInputDataTable As DataTable) As String
        Dim _strReturnValue As String = ""
        Dim _data As IG_Data = Nothing

        Try
            _data = New IG_Data("")

            For Each _row As DataRow In WebInputDataTable.Rows
                If Not _row("CreditCardCity").ToString.Trim = String.Empty Then
                    _strReturnValue = _row("CreditCardCity").ToString.Trim
                    Exit For
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return _strReturnValue
    End Function

    ''' <summary>
    ''' First non-empty CreditCardState; a blank result falls back to the STATE answer for payments.
    ''' </summary>
    Public Function GetResponseCreditCardState(ByVal WebInputDataTable As DataTable) As String
        Dim _strReturnValue As String = ""
        Dim _data As IG_Data = Nothing

        Try
            _data = New IG_Data("")

            For Each _row As DataRow In WebInputDataTable.Rows
                If Not _row("CreditCardState").ToString.Trim = String.Empty Then
                    _strReturnValue = _row("CreditCardState").ToString.Trim
                    Exit For
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return _strReturnValue
    End Function

    ''' <summary>
    ''' First non-empty CreditCardZip; a blank result falls back to the ZIP answer for payments.
    ''' </summary>
    Public Function GetResponseCreditCardZip(ByVal WebInputDataTable As DataTable) As String
        Dim _strReturnValue As String = ""
        Dim _data As IG_Data = Nothing

        Try
            _data = New IG_Data("")

            For Each _row As DataRow In WebInputDataTable.Rows
                If Not _row("CreditCardZip").ToString.Trim = String.Empty Then
                    _strReturnValue = _row("CreditCardZip").ToString.Trim
                    Exit For
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return _strReturnValue
    End Function

    ''' <summary>
    ''' First non-empty CreditCardZipExt; a blank result falls back to the ZIPEXT answer for
    ''' payments.
    ''' </summary>
    Public Function GetResponseCreditCardZipExt(ByVal WebInputDataTable As DataTable) As String
        Dim _strReturnValue As String = ""
        Dim _data As IG_Data = Nothing

        Try
            _data = New IG_Data("")

            For Each _row As DataRow In WebInputDataTable.Rows
                If Not _row("CreditCardZipExt").ToString.Trim = String.Empty Then
                    _strReturnValue = _row("CreditCardZipExt").ToString.Trim
                    Exit For
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return _strReturnValue
    End Function

    ''' <summary>
    ''' First non-empty CreditCardPhoneNumber, copied to the payment header and to each invoice
    ''' payment.
    ''' </summary>
    Public Function GetResponseCreditCardPhoneNumber(ByVal WebInputDataTable As DataTable) As String
        Dim _strReturnValue As String = ""
        Dim _data As IG_Data = Nothing

        Try
            _data = New IG_Data("")

            For Each _row As DataRow In WebInputDataTable.Rows
                If Not _row("CreditCardPhoneNumber").ToString.Trim = String.Empty Then
                    _strReturnValue = _row("CreditCardPhoneNumber").ToString.Trim
                    Exit For
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return _strReturnValue
    End Function

    ''' <summary>
    ''' First non-empty CreditCardType, stored as TypeOfCard on the payment header only.
    ''' </summary>
    Private Function GetResponseCreditCardType(ByVal WebInputDataTable As DataTable) As String
        Dim _strReturnValue As String = ""
        Dim _data As IG_Data = Nothing

        Try
            _data = New IG_Data("")

            For Each _row As DataRow In WebInputDataTable.Rows
                If Not _row("CreditCardType").ToString.Trim = String.Empty Then
                    _strReturnValue = _row("CreditCardType").ToString.Trim
                    Exit For
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return _strReturnValue
    End Function

    ''' <summary>
    ''' First positive ProfileIndicatorBilling across the rows, or 0 when there is none.
    ''' CreateInvoiceAndPayment bills profile 1 only when this is 1.
    ''' </summary>
    Private Function GetResponseProfileIndicatorBilling(ByVal WebInputDataTable As DataTable) As Integer
        Dim _IntReturnValue As Integer = 0
        Dim _data As IG_Data = Nothing

        Try
            _data = New IG_Data("")

            For Each _row As DataRow In WebInputDataTable.Rows
                If CInt(_row("ProfileIndicatorBilling")) > 0 Then
                    _IntReturnValue = _row("ProfileIndicatorBilling")
                    Exit For
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return _IntReturnValue
    End Function

    ''' <summary>
    ''' First positive ProfileIndicatorMember, or 0 when there is none; it drives the member and
    ''' prospect flags of both profiles.
    ''' </summary>
    Private Function GetResponseProfileIndicatorMember(ByVal WebInputDataTable As DataTable) As Integer
        Dim _IntReturnValue As Integer = 0
        Dim _data As IG_Data = Nothing

        Try
            _data = New IG_Data("")

            For Each _row As DataRow In WebInputDataTable.Rows
                If CInt(_row("ProfileIndicatorMember")) > 0 Then
                    _IntReturnValue = _row("ProfileIndicatorMember")
                    Exit For
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return _IntReturnValue
    End Function

    ''' <summary>
    ''' True as soon as any row has CreateInvoice set. A table with no rows, or with only False
    ''' values, gives False. The flag helpers below work the same way for their own columns.
    ''' </summary>
    Private Function GetResponseCreateInvoice(ByVal WebInputDataTable As DataTable) As Boolean
        Dim _bolReturnvalue As Boolean = False
        Dim _data As IG_Data = Nothing

        Try
            _data = New IG_Data("")

            For Each _row As DataRow In WebInputDataTable.Rows
                If _row("CreateInvoice") Then
                    _bolReturnvalue = _row("CreateInvoice")
                    Exit For
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return _bolReturnvalue
    End Function

    ''' <summary>
    ''' True when any row sets CreatePayment; payments also need a positive credit card payment
    ''' type.
    ''' </summary>
    Private Function GetResponseCreatePayment(ByVal WebInputDataTable As DataTable) As Boolean
        Dim _bolReturnvalue As Boolean = False
        Dim _data As IG_Data = Nothing

        Try
            _data = New IG_Data("")

            For Each _row As DataRow In WebInputDataTable.Rows
                If _row("CreatePayment") Then
                    _bolReturnvalue = _row("CreatePayment")
                    Exit For
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return _bolReturnvalue
    End Function

    ''' <summary>
    ''' True when any row sets CreateProfile1. This gates the whole create process, as well as the
    ''' profile 1 derivation, relations and listings.
    ''' </summary>
    Private Function GetResponseCreateProfile1(ByVal WebInputDataTable As DataTable) As Boolean
        Dim _bolReturnvalue As Boolean = False
        Dim _data As IG_Data = Nothing

        Try
            _data = New IG_Data("")

            For Each _row As DataRow In WebInputDataTable.Rows
                If _row("CreateProfile1") Then
                    _bolReturnvalue = _row("CreateProfile1")
                    Exit For
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return _bolReturnvalue
    End Function

    ''' <summary>
    ''' True when any row sets CreateProfile2. This decides whether profile 2 is matched, derived,
    ''' saved, related and listed.
    ''' </summary>
    Private Function GetResponseCreateProfile2(ByVal WebInputDataTable As DataTable) As Boolean
        Dim _bolReturnValue As Boolean = False
        Dim _data As IG_Data = Nothing

        Try
            _data = New IG_Data("")

            For Each _row As DataRow In WebInputDataTable.Rows
                If _row("CreateProfile2") Then
                    _bolReturnValue = _row("CreateProfile2")
                    Exit For
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return _bolReturnValue
    End Function

    ''' <summary>
    ''' True when any row sets IndividualIsMainContact; it selects the relation direction and the
    ''' MainContact value in CreateProfileRelations.
    ''' </summary>
    Private Function GetResponseIndividualIsMainContact(ByVal WebInputDataTable As DataTable) As Boolean
        Dim _bolReturnvalue As Boolean = False
        Dim _data As IG_Data = Nothing

        Try
            _data = New IG_Data("")

            For Each _row As DataRow In WebInputDataTable.Rows
                If _row("IndividualIsMainContact") Then
                    _bolReturnvalue = _row("IndividualIsMainContact")
                    Exit For
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return _bolReturnvalue
    End Function


    ''' <summary>
    ''' Item numbers, in row order, from rows where both ItemNum and Price are above 0. Each row
    ''' adds at most one entry and duplicates are kept, so two rows with item 12 create two invoice
    ''' lines.
    ''' </summary>
    Private Function GetResponseRevenueItemNumbers(ByVal WebInputDataTable As DataTable) As ArrayList
        Dim _lstReturnValue As New ArrayList
        Dim _data As IG_Data = Nothing

        Try
            _data = New IG_Data("")

            For Each _row As DataRow In WebInputDataTable.Rows
                If CInt(_row("ItemNum")) > 0 And CDec(_row("Price")) > 0 Then
                    _lstReturnValue.Add(CInt(_row("ItemNum")))
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return _lstReturnValue
    End Function

    ''' <summary>
    ''' Prices, as Double, from every row with Price above 0, in row order. They are paired by
    ''' position with GetResponseRevenueItemNumbers.
    ''' </summary>
    Private Function GetResponsePrices(ByVal WebInputDataTable As DataTable) As ArrayList
        Dim _alReturnValue As New ArrayList
        Dim _data As IG_Data = Nothing

        Try
            _data = New IG_Data("")

            For Each _row As DataRow In WebInputDataTable.Rows
                If CDbl(_row("Price")) > 0 Then
                    _alReturnValue.Add(CDbl(_row("Price")))
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return _alReturnValue
    End Function

    ''' <summary>
    ''' First positive PaymentTypeID, or 0 when there is none, which makes CreateInvoiceAndPayment
    ''' skip payments.
    ''' </summary>
    Private Function GetResponsePaymentTypeID(ByVal WebInputDataTable As DataTable) As Integer
        Dim _intReturnValue As Integer = 0
        Dim _data As IG_Data = Nothing

        Try
            _data = New IG_Data("")

            For Each _row As DataRow In WebInputDataTable.Rows
                If CInt(_row("PaymentTypeID")) > 0 Then
                    _intReturnValue = _row("PaymentTypeID")
                    Exit For
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return _intReturnValue
    End Function

    ''' <summary>
    ''' Value of the first row whose RelationTypeID is non-empty, converted to Integer on
    ''' assignment; 0 when every row is empty.
    ''' </summary>
    Private Function GetResponseRelationTypeID(ByVal WebInputDataTable As DataTable) As Integer
        Dim _intReturnValue As Integer = 0
        Dim _data As IG_Data = Nothing

        Try
            _data = New IG_Data("")

            For Each _row As DataRow In WebInputDataTable.Rows
                If _row("RelationTypeID").ToString.Trim <> String.Empty Then
                    _intReturnValue = _row("RelationTypeID")
                    Exit For
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return _intReturnValue
    End Function

    ''' <summary>
    ''' True when any row has Profile1IsOrg set. It decides whether profile 1 is handled as an
    ''' organisation or an individual, and how the invoice is named when profile 1 is billed.
    ''' </summary>
    Private Function GetResponseProfile1IsOrg(ByVal WebInputDataTable As DataTable) As Boolean
        Dim _bolReturnvalue As Boolean = False
        Dim _data As IG_Data = Nothing

        Try
            _data = New IG_Data("")

            For Each _row As DataRow In WebInputDataTable.Rows
                If _row("Profile1IsOrg") Then
                    _bolReturnvalue = True
                    Exit For
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return _bolReturnvalue
    End Function

    ''' <summary>
    ''' True when any row has Profile2IsOrg set; the same decision as for profile 1, applied to
    ''' profile 2 and to billing profile 2.
    ''' </summary>
    Private Function GetResponseProfile2IsOrg(ByVal WebInputDataTable As DataTable) As Boolean
        Dim _bolReturnvalue As Boolean = False
        Dim _data As IG_Data = Nothing

        Try
            _data = New IG_Data("")

            For Each _row As DataRow In WebInputDataTable.Rows
                If _row("Profile2IsOrg") Then
                    _bolReturnvalue = True
                    Exit For
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return _bolReturnvalue
    End Function

    ''' <summary>
    ''' Writes both profile IDs onto every row of the response through the caller's connection and
    ''' transaction. A profile 2 that was not saved is written as 0.
    ''' </summary>
    Public Sub UpdateWebInputWCProfileIDs(ByVal iResponseID As Integer, ByVal WC_ProfileID1 As Integer, ByVal WC_ProfileID2 As Integer, ByVal TransactionConnection As System.Data.SqlClient.SqlConnection, ByVal TransactionObject As System.Data.SqlClient.SqlTransaction)
        Try
            Dim tempIGdata As New IG_Data("")
            Dim SQL As String = "Update WebInput" & " Set WC_ProfileID1 = " & WC_ProfileID1.ToString &
                ", WC_ProfileID2 = " & WC_ProfileID2.ToString &
                " WHERE ResponseID = " & iResponseID.ToString

            tempIGdata.ExecuteUpdateCommand_Transaction(SQL, TransactionConnection, TransactionObject)
            tempIGdata.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Stores the new invoice number on every row of the response. CreateInvoiceAndPayment and the
    ''' delete and edit guards read this column.
    ''' </summary>
    Public Sub UpdateWebInputWCInvoiceNumber(ByVal iResponseID As Integer, ByVal WC_InvoiceNumber As Integer, ByVal TransactionConnection As System.Data.SqlClient.SqlConnection, ByVal TransactionObject As System.Data.SqlClient.SqlTransaction)
        Try
            Dim tempIGdata As New IG_Data("")
            Dim SQL As String = "Update WebInput" &
                " Set WC_InvoiceNum = " & WC_InvoiceNumber.ToString &
                " WHERE ResponseID = " & iResponseID.ToString
            tempIGdata.ExecuteUpdateCommand_Transaction(SQL, TransactionConnection, TransactionObject)
            tempIGdata.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Stores the payment header ID on every row of the response, and the delete and edit guards
    ''' read it as well.
    ''' </summary>
    Public Sub UpdateWebInputWCPaymentHeaderID(ByVal iResponseID As Integer, ByVal WC_PaymentHeaderID As Integer, ByVal TransactionConnection As System.Data.SqlClient.SqlConnection, ByVal TransactionObject As System.Data.SqlClient.SqlTransaction)
        Try
            Dim tempIGdata As New IG_Data("")
            Dim SQL As String = "Update WebInput" &
                " Set WC_PaymentHeaderID = " & WC_PaymentHeaderID.ToString &
                " WHERE ResponseID = " & iResponseID.ToString
            tempIGdata.ExecuteUpdateCommand_Transaction(SQL, TransactionConnection, TransactionObject)
            tempIGdata.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Trimmed AffCode of every row that has one, in row order, with duplicates kept. It is used
    ''' when the aff-code indicator sends all codes to one profile.
    ''' </summary>
    Private Function GetResponseAffCodes(ByVal WebInputDataTable As DataTable) As ArrayList
        Dim _arrReturnValue As New ArrayList
        Dim _data As IG_Data = Nothing

        Try
            _data = New IG_Data("")

            For Each _row As DataRow In WebInputDataTable.Rows
                If _row("AffCode").ToString.Trim <> String.Empty Then
                    _arrReturnValue.Add(_row("AffCode").ToString.Trim)
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return _arrReturnValue
    End Function

    ''' <summary>
    ''' Builds pairs of code and profile number from rows that have an AffCode, using the row's
    ''' ProfileIndicator with spaces removed. A value of 1 or 2 gives one pair and an empty value
    ''' gives none. Any other value, such as 1,2 or even 3, gives a pair for each profile, unlike
    ''' SetProfileProperties, where 3 matches neither profile.
    ''' </summary>
    Private Function GetResponseAffCodesNV(ByVal WebInputDataTable As DataTable) As List(Of WelviNo.WC_NameValue)
        Dim retList As New List(Of WelviNo.WC_NameValue)

        Try
            For Each row As DataRow In WebInputDataTable.Rows
                If Not (row("AffCode").ToString.Trim = String.Empty) Then
                    Select Case row("ProfileIndicator").ToString.ToString.Replace(" ", "")
                        Case "1"
                            Dim newWcNameValue As New WelviNo.WC_NameValue
                            newWcNameValue.Name = row("AffCode").ToString.Trim
                            newWcNameValue.Value = 1
                            retList.Add(newWcNameValue)

                        Case "2"
                            Dim newWcNameValue As New WelviNo.WC_NameValue
                            newWcNameValue.Name = row("AffCode").ToString.Trim
                            newWcNameValue.Value = 2
                            retList.Add(newWcNameValue)

                        Case String.Empty

                        Case Else
                            Dim newWcNameValue As New WelviNo.WC_NameValue
                            newWcNameValue.Name = row("AffCode").ToString.Trim
                            newWcNameValue.Value = 1
                            retList.Add(newWcNameValue)
                            Dim newWcNameValue2 As New WelviNo.WC_NameValue
                            newWcNameValue2.Name = row("AffCode").ToString.Trim
                            newWcNameValue2.Value = 2
                            retList.Add(newWcNameValue2)

                    End Select
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return retList
    End Function

    ''' <summary>
    ''' Builds entries of field ID, response and profile number from rows whose CustomFieldID is set
    ''' and is not 0. It uses the same ProfileIndicator mapping as GetResponseAffCodesNV. The ID is
    ''' converted with CInt, so the column must hold a whole number. Empty responses are kept here
    ''' and skipped later by CreateProfileCustomFields.
    ''' </summary>
    Private Function GetResponseCustomFields(ByVal WebInputDataTable As DataTable) As List(Of WelviNo.WC_NameValueValue)
        Dim retList As New List(Of WelviNo.WC_NameValueValue)
        Try
            For Each row As DataRow In WebInputDataTable.Rows
                If Not (row("CustomFieldID").ToString.Trim = String.Empty OrElse row("CustomFieldID").ToString.Trim = "0") Then
                    ' must be a valid ID!
                    Select Case row("ProfileIndicator").ToString.ToString.Replace(" ", "")
                        Case "1"
                            Dim newWcNameValue As New WelviNo.WC_NameValueValue
                            newWcNameValue.Name = CInt(row("CustomFieldID").ToString.Trim)
                            newWcNameValue.Value1 = row("Response").ToString.Trim
                            newWcNameValue.Value2 = 1
                            retList.Add(newWcNameValue)
                        Case "2"
                            Dim newWcNameValue As New WelviNo.WC_NameValueValue
                            newWcNameValue.Name = CInt(row("CustomFieldID").ToString.Trim)
                            newWcNameValue.Value1 = row("Response").ToString.Trim
                            newWcNameValue.Value2 = 2
                            retList.Add(newWcNameValue)
                        Case String.Empty

                        Case Else
                            Dim newWcNameValue As New WelviNo.WC_NameValueValue
                            newWcNameValue.Name = CInt(row("CustomFieldID").ToString.Trim)
                            newWcNameValue.Value1 = row("Response").ToString.Trim
                            newWcNameValue.Value2 = 1
                            retList.Add(newWcNameValue)
                            Dim newWcNameValue2 As New WelviNo.WC_NameValueValue
                            newWcNameValue2.Name = CInt(row("CustomFieldID").ToString.Trim)
                            newWcNameValue2.Value1 = row("Response").ToString.Trim
                            newWcNameValue2.Value2 = 2
                            retList.Add(newWcNameValue2)

                    End Select

                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return retList
    End Function

    ''' <summary>
    ''' CategoryID column of the first row named PRIMARYCATEGORY, or 0 when there is no such row.
    ''' The search stops at that row even when its CategoryID is 0.
    ''' </summary>
    Private Function GetResponsePrimaryCategoryID(ByVal WebInputDataTable As DataTable) As Integer
        Dim _intReturnvalue As Integer = 0
        Dim _data As IG_Data = Nothing

        Try
            _data = New IG_Data("")

            For Each _row As DataRow In WebInputDataTable.Rows
                If _row("ProfileFieldName").ToString.Trim.ToUpper = "PRIMARYCATEGORY" Then
                    _intReturnvalue = _row("CategoryID")
                    Exit For
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return _intReturnvalue
    End Function

    ''' <summary>
    ''' SubCategoryID column of the first row named PRIMARYSUBCATEGORY, or 0 when there is no such
    ''' row.
    ''' </summary>
    Private Function GetResponsePrimarySubCategoryID(ByVal WebInputDataTable As DataTable) As Integer
        Dim _intReturnvalue As Integer = 0
        Dim _data As IG_Data = Nothing

        Try
            _data = New IG_Data("")

            For Each _row As DataRow In WebInputDataTable.Rows
                If _row("ProfileFieldName").ToString.Trim.ToUpper = "PRIMARYSUBCATEGORY" Then
                    _intReturnvalue = _row("SubCategoryID")
                    Exit For
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return _intReturnvalue
    End Function

    ''' <summary>
    ''' CategoryID of every ADDITIONALCATEGORY row, in row order with zeros included, so positions
    ''' line up with GetResponseAdditionalSubCategoryIDs.
    ''' </summary>
    Private Function GetResponseAdditionalCategoryIDs(ByVal WebInputDataTable As DataTable) As ArrayList
        Dim _arrReturnValue As New ArrayList
        Dim _data As IG_Data = Nothing

        Try
            _data = New IG_Data("")

            For Each _row As DataRow In WebInputDataTable.Rows
                If _row("ProfileFieldName").ToString.Trim.ToUpper = "ADDITIONALCATEGORY" Then
                    _arrReturnValue.Add(CInt(_row("CategoryID")))
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return _arrReturnValue
    End Function

    ''' <summary>
    ''' SubCategoryID of every ADDITIONALSUBCATEGORY row, in row order. A shorter list than the
    ''' categories leaves the trailing categories with subcategory 0.
    ''' </summary>
    Private Function GetResponseAdditionalSubCategoryIDs(ByVal WebInputDataTable As DataTable) As ArrayList
        Dim _arrReturnValue As New ArrayList
        Dim _data As IG_Data = Nothing

        Try
            _data = New IG_Data("")

            For Each _row As DataRow In WebInputDataTable.Rows
                If _row("ProfileFieldName").ToString.Trim.ToUpper = "ADDITIONALSUBCATEGORY" Then
                    _arrReturnValue.Add(CInt(_row("SubCategoryID")))
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return _arrReturnValue
    End Function

    ''' <summary>
    ''' First positive aff-code indicator, or 0 when there is none. The condition reads the column
    ''' as ProfileIndicatorAffcode and the assignment reads it as ProfileIndicatorAffCode. Both
    ''' reach the same column, because DataTable column lookup by name falls back to a
    ''' case-insensitive match.
    ''' </summary>
    Private Function GetResponseProfileIndicatorAffCode(ByVal WebInputDataTable As DataTable) As Integer
        Dim _intReturnvalue As Integer = 0
        Dim _data As IG_Data = Nothing

        Try
            _data = New IG_Data("")

            For Each _row As DataRow In WebInputDataTable.Rows
                If CInt(_row("ProfileIndicatorAffcode")) > 0 Then
                    _intReturnvalue = _row("ProfileIndicatorAffCode")
                    Exit For
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return _intReturnvalue
    End Function

    ''' <summary>
    ''' First positive ProfileIndicatorCategoryID, or 0 when there is none. CreateListings lists
    ''' profile 1 for 1, profile 2 for 2, and nothing for any other value.
    ''' </summary>
    Private Function GetResponseProfileIndicatorCategoryID(ByVal WebInputDataTable As DataTable) As Integer
        Dim _intReturnvalue As Integer = 0
        Dim _data As IG_Data = Nothing

        Try
            _data = New IG_Data("")

            For Each _row As DataRow In WebInputDataTable.Rows
                If CInt(_row("ProfileIndicatorCategoryID")) > 0 Then
                    _intReturnvalue = _row("ProfileIndicatorCategoryID")
                    Exit For
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return _intReturnvalue
    End Function

    Private Function GetResponseProfileIndicatorSubCategoryID(ByVal WebInputDataTable As DataTable) As Integer
        Dim _intReturnvalue As Integer = 0
        Dim _data As IG_Data = Nothing

        Try
            _data = New IG_Data("")

            For Each _row As DataRow In WebInputDataTable.Rows
                If CInt(_row("ProfileIndicatorSubCategoryID")) > 0 Then
                    _intReturnvalue = _row("ProfileIndicatorSubCategoryID")
                    Exit For
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return _intReturnvalue
    End Function

    Private Function GetResponseWC_ProfileID2(ByVal WebInputDataTable As DataTable) As Integer
        Dim _intReturnvalue As Integer = 0
        Dim _data As IG_Data = Nothing

        Try
            _data = New IG_Data("")

            For Each _row As DataRow In WebInputDataTable.Rows
                If CInt(_row("WC_ProfileID2")) > 0 Then
                    _intReturnvalue = _row("WC_ProfileID2")
                    Exit For
                End If
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return _intReturnvalue
    End Function

    ''' <summary>
    ''' Pivots the answer rows returned by WebInputSelectStatement into one row per response, with
    ''' one text column per distinct question. The statement must return ResponseID, Question,
    ''' Response, ResponseDate, Approved and Inactive. It must also keep all rows of a response
    ''' together; a response whose rows are split apart appears as several output rows.
    ''' </summary>
    Public Function GetWebInputViewDataTable(ByVal WebInputSelectStatement As String) As DataTable

        Dim _returnValue As New DataTable

        Try
            Dim _col As New DataColumn("ResponseID", GetType(Integer))
            Dim _col1 As New DataColumn("ResponseDate", GetType(String))
            Dim _col2 As New DataColumn("Approved", GetType(Boolean))
            Dim _col3 As New DataColumn("Inactive", GetType(Boolean))

            _returnValue.Columns.Add(_col)
            _returnValue.Columns.Add(_col1)
            _returnValue.Columns.Add(_col2)
            _returnValue.Columns.Add(_col3)

            Dim _data As New IG_Data("")
            _data.OpenDataReader(WebInputSelectStatement)
            _data.SetCommandTimeout(0)

            Dim _dataReaderResponseID As Integer = 0
            Dim _lastdataReaderResponseID As Integer = -1
            Dim _newRow As DataRow = Nothing

            ' Example: reader rows (7, Name, X), (7, City, Y), (8, Name, Z) give two output rows,
            ' with columns ResponseID, ResponseDate, Approved, Inactive, Name and City. Response 8
            ' has no City value.
            Do While _data.DataReader.Read
                _dataReaderResponseID = _data.DataReader.Item("ResponseID")
                Dim _questionText As String = _data.DataReader.Item("Question").ToString.Trim
                Dim _responseText As String = _data.DataReader.Item("Response").ToString.Trim
                ' The date is cast to Date and shown as an en-US short date, because of the
                ' culture set in the constructor.
                Dim _responseDate As String = CType(_data.DataReader.Item("ResponseDate"), Date).ToShortDateString
                Dim _approved As Boolean = _data.DataReader.Item("Approved")
                Dim _inactive As Boolean = _data.DataReader.Item("Inactive")
                ' A change of ResponseID stores the previous row and starts a new one. The date
                ' and the flags come from the first reader row of each response.
                If Not _dataReaderResponseID = _lastdataReaderResponseID Then
                    'If our counter is not = _lastdataReaderResponseID then it is a new record
                    'Add the row and create a new row unless this is the first record of the dataset
                    If Not _newRow Is Nothing Then
                        _returnValue.Rows.Add(_newRow)
                    End If
                    'Start a new row
                    _newRow = _returnValue.NewRow
                    _newRow.Item("ResponseID") = _dataReaderResponseID
                    _newRow.Item("ResponseDate") = _responseDate
                    _newRow.Item("Approved") = _approved
                    _newRow.Item("Inactive") = _inactive
                End If
                'Add the item to the new row -also need to make
                'a column of it does not already exist
                If Not _returnValue.Columns.Contains(_questionText) Then
                    Dim _colNew As New DataColumn(_data.DataReader.Item("Question").ToString.Trim, GetType(String))
                    _returnValue.Columns.Add(_colNew)
                End If

                'Add the item to the new row
                _newRow.Item(_questionText) = _responseText
                _lastdataReaderResponseID = _dataReaderResponseID
            Loop
            ' The last response is added after the loop, because no later change of ID adds it. An
            ' empty result leaves only the four fixed columns.
            If Not _newRow Is Nothing Then
                _returnValue.Rows.Add(_newRow)
            End If

        Catch ex As Exception
            Throw ex
        End Try
        Return _returnValue

    End Function

    ''' <summary>
    ''' Strips one leading single quote and, only when a leading one was removed, one trailing
    ''' quote. So 'abc' becomes abc, 'abc becomes abc, and abc' is returned unchanged, because the
    ''' trailing check runs only after a leading quote. Doubled quotes inside the text are left
    ''' alone.
    ''' </summary>
    Private Function ReplaceOuterSingleQuotes(ByVal str As String) As String
        Try
            If str.Trim.StartsWith("'") Then
                str = str.Remove(0, 1)
                If str.Trim.EndsWith("'") Then
                    str = str.Remove(str.Length - 1, 1)
                End If
            End If

        Catch ex As Exception
            Throw ex
        End Try
        Return str
    End Function

    ''' <summary>
    ''' Copies the legacy address fields into a WC_ProfileAddress, passing each one through
    ''' ReplaceOuterSingleQuotes. The profile ID is not copied here.
    ''' </summary>
    Public Function mapIG_ProfileAddressToWC_ProfileAddress(ByVal profileAddress As IG_ProfileAddress) As WelviNo.WC_ProfileAddress
        Dim retAddress As New WelviNo.WC_ProfileAddress
        ' AddressTypeID goes through the quote stripper as text and is converted back on
        ' assignment, so the 2 or 4 stamped earlier arrives unchanged.
        retAddress.AddressTypeID = ReplaceOuterSingleQuotes(profileAddress.AddressTypeID)
        retAddress.AddressType = ReplaceOuterSingleQuotes(profileAddress.AddressType)
        retAddress.Address1 = ReplaceOuterSingleQuotes(profileAddress.Address1)
        retAddress.Address2 = ReplaceOuterSingleQuotes(profileAddress.Address2)
        retAddress.City = ReplaceOuterSingleQuotes(profileAddress.City)
        retAddress.State = ReplaceOuterSingleQuotes(profileAddress.State)
        retAddress.Zip = ReplaceOuterSingleQuotes(profileAddress.Zip)
        retAddress.ZipExt = ReplaceOuterSingleQuotes(profileAddress.ZipExt)
        Return retAddress
    End Function

    ''' <summary>
    ''' Merges a legacy profile into a WC_Profile in one of two modes. In overwrite mode, every
    ''' non-blank incoming field replaces the target value. In fill mode, an incoming field is used
    ''' only where the target is empty. ProfileId, Employee, OrgInd, Prospect and Vendor are always
    ''' copied in both modes. The result is passed through
    ''' WC_TextUtilities.RemoveSQLFriendlySingleQuotesFromObject before it is returned.
    ''' </summary>
    Public Function mapIG_ProfileToWC_Profile(ByVal profile As IG_Profile, ByVal OverwriteExistingProfileInformation As Boolean, Optional ByVal coreProfile As WelviNo.WC_Profile = Nothing) As WelviNo.WC_Profile
        ' This function only maps the standard fields to the standard fields
        Dim retProfile As New WelviNo.WC_Profile
        ' When a core record is given, it becomes the target itself rather than a copy, so the
        ' caller's object is changed. Without one, there is nothing to preserve, and overwrite
        ' mode is forced.
        If Not coreProfile Is Nothing Then
            ' set return profile to coreProfile, so that only the fields set in CoreProfile are reset,
            ' and the rest will stay the same!
            retProfile = coreProfile
        Else
            ' Since coreProfile was nothing, we must default the OverwriteExistingProfileInformation to true
            OverwriteExistingProfileInformation = True
        End If
        ' Overwrite mode: blank incoming text never erases a stored value. A web answer of Y
        ' replaces a stored city X, but an empty answer leaves X in place.
        If OverwriteExistingProfileInformation Then
            ' set the values.  This will overwrite the values set in the core object (blank values are skipped)
            If Not ReplaceOuterSingleQuotes(profile.Address1).Trim = "" Then
                retProfile.Address1 = ReplaceOuterSingleQuotes(profile.Address1)
            End If
            If Not ReplaceOuterSingleQuotes(profile.Address2).Trim = "" Then
                retProfile.Address2 = ReplaceOuterSingleQuotes(profile.Address2)
            End If
            If Not ReplaceOuterSingleQuotes(profile.ASF).Trim = "" Then
                retProfile.ASF = ReplaceOuterSingleQuotes(profile.ASF)
            End If
            If Not profile.AssignedTo.ToString.Trim = "" Then
                retProfile.AssignedTo = profile.AssignedTo
            End If
            If Not ReplaceOuterSingleQuotes(profile.CellPhone).Trim = "" Then
                retProfile.CellPhone = ReplaceOuterSingleQuotes(profile.CellPhone)
            End If
            If Not ReplaceOuterSingleQuotes(profile.City).Trim = "" Then
                retProfile.City = ReplaceOuterSingleQuotes(profile.City)
            End If
            If Not ReplaceOuterSingleQuotes(profile.Country).Trim = "" Then
                retProfile.Country = ReplaceOuterSingleQuotes(profile.Country)
            End If
            If Not ReplaceOuterSingleQuotes(profile.County).Trim = "" Then
                retProfile.County = ReplaceOuterSingleQuotes(profile.County)
            End If
            If Not ReplaceOuterSingleQuotes(profile.Email).Trim = "" Then
                retProfile.Email = ReplaceOuterSingleQuotes(profile.Email)
            End If
            ' Flags are set unconditionally from the legacy 0/1 fields: any nonzero value becomes
            ' True.
            retProfile.Employee = (profile.Employee <> 0)
            If Not profile.EmployeesFT.ToString = "" Then
                retProfile.EmployeesFT = profile.EmployeesFT
            End If
            If Not profile.EmployeesPT.ToString = "" Then
                retProfile.EmployeesPT = profile.EmployeesPT
            End If
            If Not ReplaceOuterSingleQuotes(profile.Ext).Trim = "" Then
                retProfile.Ext = ReplaceOuterSingleQuotes(profile.Ext)
            End If
            If Not ReplaceOuterSingleQuotes(profile.Fax).Trim = "" Then
                retProfile.Fax = ReplaceOuterSingleQuotes(profile.Fax)
            End If
            If Not ReplaceOuterSingleQuotes(profile.FName).Trim = "" Then
                retProfile.FirstName = ReplaceOuterSingleQuotes(profile.FName)
            End If
            If Not ReplaceOuterSingleQuotes(profile.Gender).Trim = "" Then
                retProfile.Gender = ReplaceOuterSingleQuotes(profile.Gender)
            End If
            If Not ReplaceOuterSingleQuotes(profile.HomePhone).Trim = "" Then
                retProfile.HomePhone = ReplaceOuterSingleQuotes(profile.HomePhone)
            End If
            If Not profile.InheritAddressFrom.ToString = "" Then
                retProfile.InheritAddressFrom = profile.InheritAddressFrom
            End If
            If Not profile.InheritPhoneFrom.ToString = "" Then
                retProfile.InheritPhoneFrom = profile.InheritPhoneFrom
            End If
            If Not ReplaceOuterSingleQuotes(profile.LName).Trim = "" Then
                retProfile.LastName = ReplaceOuterSingleQuotes(profile.LName)
            End If
            ' Member is only ever raised here. An incoming 0 leaves the target's Member as it was,
            ' so a record already marked as a member stays a member.
            If Not profile.Member = 0 Then
                retProfile.Member = (profile.Member <> 0)
            End If
            If Not ReplaceOuterSingleQuotes(profile.MI).Trim = "" Then
                retProfile.Mi = ReplaceOuterSingleQuotes(profile.MI)
            End If
            retProfile.OrgInd = (profile.OrgInd <> 0)
            If Not ReplaceOuterSingleQuotes(profile.OrgName).Trim = "" Then
                retProfile.OrgName = ReplaceOuterSingleQuotes(profile.OrgName)
            End If
            If Not ReplaceOuterSingleQuotes(profile.Password).Trim = "" Then
                retProfile.Password = ReplaceOuterSingleQuotes(profile.Password)
            End If
            If Not ReplaceOuterSingleQuotes(profile.PhoneDefault).Trim = "" Then
                retProfile.PhoneDefault = ReplaceOuterSingleQuotes(profile.PhoneDefault)
            End If
            If Not ReplaceOuterSingleQuotes(profile.PreferredContact).Trim = "" Then
                retProfile.PreferedContact = ReplaceOuterSingleQuotes(profile.PreferredContact)
            End If
            If Not ReplaceOuterSingleQuotes(profile.Prefix).Trim = "" Then
                retProfile.Prefix = ReplaceOuterSingleQuotes(profile.Prefix)
            End If
            ' The ID is always copied, because UpdateProfile chooses between insert and update
            ' from it.
            retProfile.ProfileId = profile.ProfileID '  still needed, even if not overwriting - for identification
            retProfile.Prospect = (profile.Prospect <> 0)
            If Not ReplaceOuterSingleQuotes(profile.ReportName).Trim = "" Then
                retProfile.ReportName = ReplaceOuterSingleQuotes(profile.ReportName)
            End If
            If Not profile.SoldBy.ToString = "" Then
                retProfile.SoldBy = profile.SoldBy
            End If
            If Not ReplaceOuterSingleQuotes(profile.State).Trim = "" Then
                retProfile.State = ReplaceOuterSingleQuotes(profile.State)
            End If
            If Not ReplaceOuterSingleQuotes(profile.Suffix).Trim = "" Then
                retProfile.Suffix = ReplaceOuterSingleQuotes(profile.Suffix)
            End If
            If Not ReplaceOuterSingleQuotes(profile.Title).Trim = "" Then
                retProfile.Title = ReplaceOuterSingleQuotes(profile.Title)
            End If
            If Not ReplaceOuterSingleQuotes(profile.Username).Trim = "" Then
                retProfile.UserName = ReplaceOuterSingleQuotes(profile.Username)
            End If
            retProfile.Vendor = (profile.Vendor <> 0)
            If Not ReplaceOuterSingleQuotes(profile.Website).Trim = "" Then
                retProfile.Website = ReplaceOuterSingleQuotes(profile.Website)
            End If
            If Not ReplaceOuterSingleQuotes(profile.WorkPhone).Trim = "" Then
                retProfile.WorkPhone = ReplaceOuterSingleQuotes(profile.WorkPhone)
            End If
            If Not ReplaceOuterSingleQuotes(profile.Zip).Trim = "" Then
                retProfile.Zip = ReplaceOuterSingleQuotes(profile.Zip)
            End If
            If Not ReplaceOuterSingleQuotes(profile.ZipExt).Trim = "" Then
                retProfile.ZipExt = ReplaceOuterSingleQuotes(profile.ZipExt)
            End If
        Else
            ' set the values, but only if the values in the already-set (via coreProfile) retProfile are blank
            If retProfile.Address1.ToString = "" Then retProfile.Address1 = ReplaceOuterSingleQuotes(profile.Address1)
            ' Fill mode: each field of the core record is replaced only when its text is empty, so
            ' stored values win. A stored city X stays X even when the web answer is Y, while an
            ' empty stored email takes the web email.
            If retProfile.Address2.ToString = "" Then retProfile.Address2 = ReplaceOuterSingleQuotes(profile.Address2)
            If retProfile.ASF.ToString = "" Then retProfile.ASF = ReplaceOuterSingleQuotes(profile.ASF)
            If retProfile.AssignedTo.ToString = "" Then retProfile.AssignedTo = profile.AssignedTo
            If retProfile.CellPhone.ToString = "" Then retProfile.CellPhone = ReplaceOuterSingleQuotes(profile.CellPhone)
            If retProfile.City.ToString = "" Then retProfile.City = ReplaceOuterSingleQuotes(profile.City)
            If retProfile.Country.ToString = "" Then retProfile.Country = ReplaceOuterSingleQuotes(profile.Country)
            If retProfile.County.ToString = "" Then retProfile.County = ReplaceOuterSingleQuotes(profile.County)
            If retProfile.Email.ToString = "" Then retProfile.Email = ReplaceOuterSingleQuotes(profile.Email)
            retProfile.Employee = (profile.Employee <> 0)
            If retProfile.EmployeesFT.ToString = "" Then retProfile.EmployeesFT = profile.EmployeesFT
            If retProfile.EmployeesPT.ToString = "" Then retProfile.EmployeesPT = profile.EmployeesPT
            If retProfile.Ext.ToString = "" Then retProfile.Ext = ReplaceOuterSingleQuotes(profile.Ext)
            If retProfile.Fax.ToString = "" Then retProfile.Fax = ReplaceOuterSingleQuotes(profile.Fax)
            If retProfile.FirstName.ToString = "" Then retProfile.FirstName = ReplaceOuterSingleQuotes(profile.FName)
            If retProfile.Gender.ToString = "" Then retProfile.Gender = ReplaceOuterSingleQuotes(profile.Gender)
            If retProfile.HomePhone.ToString = "" Then retProfile.HomePhone = ReplaceOuterSingleQuotes(profile.HomePhone)
            If retProfile.InheritAddressFrom.ToString = "" Then retProfile.InheritAddressFrom = profile.InheritAddressFrom
            If retProfile.InheritPhoneFrom.ToString = "" Then retProfile.InheritPhoneFrom = profile.InheritPhoneFrom
            If retProfile.LastName.ToString = "" Then retProfile.LastName = ReplaceOuterSingleQuotes(profile.LName)
            ' Same Member rule as in overwrite mode: only a nonzero incoming value sets it.
            If Not profile.Member = 0 Then retProfile.Member = (profile.Member <> 0)
            If retProfile.Mi.ToString = "" Then retProfile.Mi = ReplaceOuterSingleQuotes(profile.MI)
            retProfile.OrgInd = (profile.OrgInd <> 0)
            If retProfile.OrgName.ToString = "" Then retProfile.OrgName = ReplaceOuterSingleQuotes(profile.OrgName)
            If retProfile.Password.ToString = "" Then retProfile.Password = ReplaceOuterSingleQuotes(profile.Password)
            If retProfile.PhoneDefault.ToString = "" Then retProfile.PhoneDefault = ReplaceOuterSingleQuotes(profile.PhoneDefault)
            If retProfile.PreferedContact.ToString = "" Then retProfile.PreferedContact = ReplaceOuterSingleQuotes(profile.PreferredContact)
            If retProfile.Prefix.ToString = "" Then retProfile.Prefix = ReplaceOuterSingleQuotes(profile.Prefix)
            retProfile.ProfileId = profile.ProfileID '  still needed, even if not overwriting - for identification
            retProfile.Prospect = (profile.Prospect <> 0)
            If retProfile.ReportName.ToString = "" Then retProfile.ReportName = ReplaceOuterSingleQuotes(profile.ReportName)
            If retProfile.SoldBy.ToString = "" Then retProfile.SoldBy = profile.SoldBy
            If retProfile.State.ToString = "" Then retProfile.State = ReplaceOuterSingleQuotes(profile.State)
            If retProfile.Suffix.ToString = "" Then retProfile.Suffix = ReplaceOuterSingleQuotes(profile.Suffix)
            If retProfile.Title.ToString = "" Then retProfile.Title = ReplaceOuterSingleQuotes(profile.Title)
            If retProfile.UserName.ToString = "" Then retProfile.UserName = ReplaceOuterSingleQuotes(profile.Username)
            retProfile.Vendor = (profile.Vendor <> 0)
            If retProfile.Website.ToString = "" Then retProfile.Website = ReplaceOuterSingleQuotes(profile.Website)
            If retProfile.WorkPhone.ToString = "" Then retProfile.WorkPhone = ReplaceOuterSingleQuotes(profile.WorkPhone)
            If retProfile.Zip.ToString = "" Then retProfile.Zip = ReplaceOuterSingleQuotes(profile.Zip)
            If retProfile.ZipExt.ToString = "" Then retProfile.ZipExt = ReplaceOuterSingleQuotes(profile.ZipExt)
        End If
        '' doesn't remove data, just re-calculates it
        Return BelreNo.WC_TextUtilities.RemoveSQLFriendlySingleQuotesFromObject(retProfile)
    End Function


End Class
