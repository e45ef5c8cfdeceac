' Reads and writes rows of the Invoice table and turns them into WC_Invoice objects, with line
' items, payments and adjustments optionally attached through the line-item, payment and
' adjustment managers. Insert, Update and Delete each stamp audit fields and run IsValid unless
' SkipValidation is set. Each then issues one SQL statement and writes audit records, and Save
' drives all three inside one shared transaction, choosing the action from each object's
' collection state. The Include...InDataMapping flags are instance state read by the getters and
' by MapDataReader. Settings made by one call, such as the two flags the open-invoice queries
' switch on, carry into later calls on the same manager. Shared helpers answer single questions
' such as whether an invoice is posted or what its owning profile is.
Imports WelviNo

Public Class WC_InvoiceManager
    Inherits WC_DataManagerBase

#Region " Constructor "

    ''' <summary>
    ''' aConnectionString has no declared type, so it arrives as Object, and a blank or whitespace
    ''' value leaves the inherited ConnectionString untouched. The Settings lookup fills
    ''' AnonymousProfileID, the owner used for invoices saved without a profile. Any failure of that
    ''' lookup is swallowed, so the manager still constructs and AnonymousProfileID stays at 0.
    ''' </summary>
    Public Sub New(Optional aConnectionString = "")
        Try
            If Not String.IsNullOrWhiteSpace(aConnectionString) Then
                Me.ConnectionString = aConnectionString
            End If
            Dim datCurrent As WC_Data = InitializeDataAccessLayer()
            Me.mint_AnonymousProfileID = CType(datCurrent.ExecuteScalarCommand("SELECT Revenue_AnnonymousProfileID FROM Settings", WC_Data.ExpectedType.NumberType, Nothing, Nothing), Integer)
        Catch ex As Exception
            ' If there is no Revenue Anonymous profile ID in Settings then it will throw an error.
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same Settings lookup as the other constructor but has no Try, so a failed lookup
    ''' propagates to the caller. If either argument is Nothing, both are ignored and the lookup
    ''' runs outside any transaction.
    ''' </summary>
    Public Sub New(ByVal TransactionConnection As SqlClient.SqlConnection, ByVal TransactionObject As SqlClient.SqlTransaction)
        If TransactionConnection Is Nothing Or TransactionObject Is Nothing Then
            Dim datCurrent As WC_Data = InitializeDataAccessLayer()
            Me.mint_AnonymousProfileID = CType(datCurrent.ExecuteScalarCommand("SELECT Revenue_AnnonymousProfileID FROM Settings", WC_Data.ExpectedType.NumberType, Nothing, Nothing), Integer)
        Else
            ' The data layer is built from the transaction connection's own connection string, and
            ' the connection and transaction are passed to the scalar call so the query runs on
            ' them.
            Dim datCurrent As New WC_Data(TransactionConnection.ConnectionString)
            Me.mint_AnonymousProfileID = CType(datCurrent.ExecuteScalarCommand("SELECT Revenue_AnnonymousProfileID FROM Settings", WC_Data.ExpectedType.NumberType, TransactionConnection, TransactionObject), Integer)
        End If
    End Sub

#End Region

#Region " Public Properties "

    ''' <summary>
    ''' A boolean value.  If this is true then Invoice Line Items Collection object will be filled.
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Public Property IncludeInvoiceLineItemsInDataMapping() As Boolean = False
    ''' <summary>
    ''' Payments are attached only to line items already on the invoice, so in
    ''' GetInvoiceByInvoiceNum this flag has an effect only together with
    ''' IncludeInvoiceLineItemsInDataMapping.
    ''' </summary>
    Public Property IncludeInvoicePaymentsInDataMapping() As Boolean = False
    ''' <summary>
    ''' Read by ApplyLineItemAdjustments. When it is False no adjustments are loaded at all, even if
    ''' IncludePaymentAdjustmentsInDataMapping is True.
    ''' </summary>
    Public Property IncludeLineItemAdjustmentsInDataMapping() As Boolean = False
    ''' <summary>
    ''' Honoured only inside the line-item adjustment loop, so it needs
    ''' IncludeLineItemAdjustmentsInDataMapping set as well.
    ''' </summary>
    Public Property IncludePaymentAdjustmentsInDataMapping() As Boolean = False

    ''' <summary>
    ''' Zero when the first constructor's Settings lookup failed. Insert and IsValid substitute this
    ''' value for any ProfileID of zero or less, so a 0 here leaves such invoices with ProfileID 0.
    ''' </summary>
    Public ReadOnly Property AnonymousProfileID() As Integer
        Get
            Return Me.mint_AnonymousProfileID
        End Get
    End Property

    ''' <summary>
    ''' When True, MapDataReader passes it on to its cached line-item manager. GetOpenInvoices and
    ''' GetOpenInvoicesByProfileID switch it on and leave it on.
    ''' </summary>
    Public Property IncludeAdjustedAmountDueInDataMapping() As Boolean = False

    ''' <summary>
    ''' Setting this writes the line-item, payment and both adjustment flags at once, but not
    ''' IncludeAdjustedAmountDueInDataMapping. The getter returns only the last value assigned here,
    ''' so it can disagree with the individual flags if they are changed afterwards.
    ''' </summary>
    Public Property IncludeAllInvoiceSubobjectsInDataMapping As Boolean
        Set(value As Boolean)
            mbol_IncludeAllInvoiceSubobjectsInDataMapping = value
            If value Then
                Me.IncludeInvoiceLineItemsInDataMapping = True
                Me.IncludeInvoicePaymentsInDataMapping = True
                Me.IncludeLineItemAdjustmentsInDataMapping = True
                Me.IncludePaymentAdjustmentsInDataMapping = True
            Else
                Me.IncludeInvoiceLineItemsInDataMapping = False
                Me.IncludeInvoicePaymentsInDataMapping = False
                Me.IncludeLineItemAdjustmentsInDataMapping = False
                Me.IncludePaymentAdjustmentsInDataMapping = False
            End If

        End Set
        Get
            Return mbol_IncludeAllInvoiceSubobjectsInDataMapping
        End Get
    End Property
    Private mbol_IncludeAllInvoiceSubobjectsInDataMapping As Boolean = False

    ''' <summary>
    ''' When True, Insert, Update and Delete bypass IsValid entirely: no tax-line check, no
    ''' ProfileID check and no posted-invoice check. Insert and Update still replace a non-positive
    ''' ProfileID with AnonymousProfileID themselves.
    ''' </summary>
    Public Property SkipValidation() As Boolean
        Get
            Return mbol_SkipValidation
        End Get
        Set(value As Boolean)
            mbol_SkipValidation = value
        End Set
    End Property

    ''' <summary>
    ''' Read only in Insert, which copies it onto the audit manager before writing the insert audit
    ''' records.
    ''' </summary>
    Public Property IsOfflineProcess() As Boolean
        Get
            Return mbol_IsOfflineProcess
        End Get
        Set(value As Boolean)
            mbol_IsOfflineProcess = value
        End Set
    End Property

#End Region

#Region " Public Methods "

#Region " CRUD Actions "

    ''' <summary>
    ''' Persists a given invoice object record to the database.
    ''' </summary>
    ''' <param name="obj">An WC_Invoice Object.</param>
    ''' <remarks></remarks>
    Public Sub Insert(ByVal obj As WC_Invoice, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        ' The parameterless InitializeDataAccessLayer overload is used when the inherited
        ' ConnectionString is empty; otherwise that string is passed in.
        Dim datCurrent As WC_Data
        If ConnectionString = "" Then
            datCurrent = InitializeDataAccessLayer()
        Else
            datCurrent = InitializeDataAccessLayer(ConnectionString)
        End If

        Dim blnInsertIsValid As Boolean = False

        ' The audit fields are stamped on the object before validation, so they are changed even
        ' if IsValid throws. DateCreated and DateChanged receive the same current time as text,
        ' which GetDateSQLValueWithTime later formats for SQL.
        obj.DateCreated = DateTime.Now.ToString
        obj.DateChanged = DateTime.Now.ToString
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username

        Try
            ' IsValid either returns True or throws, so a failed rule leaves through the Catch and
            ' nothing is written. With validation skipped, the ProfileID default that IsValid
            ' would apply is repeated here so the row still gets an owner.
            If Not Me.SkipValidation = True Then
                If IsValid(obj, WC_Data.CRUDActionType.Insert, TransactionConnection, TransactionObject) Then
                    blnInsertIsValid = True
                End If
            Else
                blnInsertIsValid = True
                If obj.ProfileID <= 0 Then
                    obj.ProfileID = Me.AnonymousProfileID
                End If
            End If

            If blnInsertIsValid Then
                ' The column list and the VALUES list are positional and must stay in the same
                ' order; a column added to one without the other shifts every later value.
                ' Strings, dates and booleans go through the WC_Data formatting helpers, while
                ' numeric fields are appended with ToString. InvoiceNum is not in the list; its
                ' value comes back from the insert call.
                Dim strSQL As String = "Insert Into Invoice(InvoiceDate, AmountPaid, ProfileID, BillToName, BillToAddress1, BillToAddress2, BillToCity, BillToState, BillToZip, BillToZipExt, " & _
                    "ShipToName, ShipToAddress1, ShipToAddress2, ShipToCity, ShipToState, ShipToZip, ShipToZipExt, " & _
                    "Attention, DateDue, Terms, PO, Rep, ShipVia, DiscountType, DiscountAmount, TaxType, TaxAmount, ShippingCost, TotalCost, " & _
                    "ReferenceNum, Memo, CustComments, DateCreated, DateChanged, ChangedBy, " & _
                    "Posted, DatePosted, Batch_Creation, Batch_Posting, " & _
                    "InvoiceSent, DateSent, SentBy, CollectionRep, PostedBy, CommunicateWithProfileID, ShowMessage, ShowPayLink, DisableAccess, " & _
                    "NotificationMessage, TrackingNumber, EstimatedCollectionDate" & _
                    ")" & _
                    "VALUES(" & WC_Data.GetDateSQLValue(obj.InvoiceDate) & ", " & obj.AmountPaid.ToString & ", " & obj.ProfileID.ToString & ", " & _
                    WC_Data.GetStringSQLValue(obj.BillToName) & ", " & WC_Data.GetStringSQLValue(obj.BillToAddress1) & ", " & WC_Data.GetStringSQLValue(obj.BillToAddress2) & ", " & _
                    WC_Data.GetStringSQLValue(obj.BillToCity) & ", " & WC_Data.GetStringSQLValue(obj.BillToState) & ", " & WC_Data.GetStringSQLValue(obj.BillToZip) & ", " & WC_Data.GetStringSQLValue(obj.BillToZipExt) & ", " & _
                    WC_Data.GetStringSQLValue(obj.ShipToName) & ", " & WC_Data.GetStringSQLValue(obj.ShipToAddress1) & ", " & WC_Data.GetStringSQLValue(obj.ShipToAddress2) & ", " & _
                    WC_Data.GetStringSQLValue(obj.ShipToCity) & ", " & WC_Data.GetStringSQLValue(obj.ShipToState) & ", " & WC_Data.GetStringSQLValue(obj.ShipToZip) & ", " & WC_Data.GetStringSQLValue(obj.ShipToZipExt) & ", " & _
                    WC_Data.GetStringSQLValue(obj.Attention) & ", " & WC_Data.GetDateSQLValue(obj.DateDue) & ", " & WC_Data.GetStringSQLValue(obj.Terms) & ", " & WC_Data.GetStringSQLValue(obj.PO) & ", " & _
                    WC_Data.GetStringSQLValue(obj.Rep) & ", " & WC_Data.GetStringSQLValue(obj.ShipVia) & ", " & WC_Data.GetStringSQLValue(obj.DiscountType) & ", " & obj.DiscountAmount.ToString & ", " & _
                    WC_Data.GetStringSQLValue(obj.TaxType) & ", " & obj.TaxAmount.ToString & ", " & obj.ShippingCost.ToString & ", " & obj.TotalCost.ToString & ", " & _
                    WC_Data.GetStringSQLValue(obj.ReferenceNum) & ", " & WC_Data.GetStringSQLValue(obj.Memo) & ", " & WC_Data.GetStringSQLValue(obj.CustComments) & ", " & _
                    WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", " & WC_Data.GetStringSQLValue(obj.ChangedBy) & ", " & _
                    WC_Data.GetBooleanSQLValue(obj.Posted) & ", " & WC_Data.GetDateSQLValue(obj.DatePosted) & ", " & WC_Data.GetStringSQLValue(obj.Batch_Creation) & ", " & WC_Data.GetStringSQLValue(obj.Batch_Posting) & ", " & _
                    WC_Data.GetBooleanSQLValue(obj.InvoiceSent) & ", " & WC_Data.GetDateSQLValue(obj.DateSent) & ", " & WC_Data.GetStringSQLValue(obj.SentBy) & ", " & obj.CollectionRep.ToString & ", " & _
                    WC_Data.GetStringSQLValue(obj.PostedBy) & ", " & obj.CommunicateWithProfileID.ToString & ", " & WC_Data.GetBooleanSQLValue(obj.ShowMessage) & ", " & _
                    WC_Data.GetBooleanSQLValue(obj.ShowPayLink) & ", " & WC_Data.GetBooleanSQLValue(obj.DisableAccess) & ", " & WC_Data.GetStringSQLValue(obj.NotificationMessage) & ", " & _
                    WC_Data.GetStringSQLValue(obj.TrackingNumber) & ", " & WC_Data.GetDateSQLValue(obj.EstimatedCollectionDate) & ")"
                ' Execute this SQL command in the database.
                If Not TransactionConnection Is Nothing Then
                    ' The value returned by ExecuteInsertCommand becomes obj.InvoiceNum. The audit
                    ' step below keys its records on that number, so the audit must stay after the
                    ' insert.
                    obj.InvoiceNum = datCurrent.ExecuteInsertCommand(strSQL, TransactionConnection, TransactionObject)
                Else
                    obj.InvoiceNum = datCurrent.ExecuteInsertCommand(strSQL, Nothing, Nothing)
                End If

                ' The audit manager is handed the caller's connection and transaction, so inside
                ' Save the audit records go through the same transaction as the invoice row.
                Dim audManager As New WC_AuditManager()
                audManager.IsOfflineProcess = mbol_IsOfflineProcess
                audManager.CreateAuditRecordsForDataObject(obj, WC_Audit.AuditActionTypeEnum.Insert, "Invoice", "InvoiceNum", obj.InvoiceNum, "", WC_ApplicationManager.ApplicationInstance.WC_UserNum, TransactionConnection, TransactionObject)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            datCurrent.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Persists updates to an existing invoice record in the database.
    ''' </summary>
    ''' <param name="obj">An WC_Invoice Object.</param>
    ''' <remarks></remarks>
    Public Sub Update(ByVal obj As WC_Invoice, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        ' Only DateChanged and ChangedBy are stamped here. DateCreated is written back from the
        ' object, so obj must carry the stored value, as one read through MapDataReader does, or
        ' the UPDATE overwrites it.
        Dim datCurrent As New WC_Data("")

        obj.DateChanged = DateTime.Now.ToString
        obj.ChangedBy = WC_ApplicationManager.ApplicationInstance.WC_Username

        Dim blnUpdateIsValid As Boolean = False
        Try
            ' IsValid's Update rules require a ProfileID above 0 and reject an invoice already
            ' posted. When validation is skipped, a non-positive ProfileID is replaced with
            ' AnonymousProfileID instead of being rejected.
            If Not Me.SkipValidation = True Then
                If IsValid(obj, WC_Data.CRUDActionType.Update, TransactionConnection, TransactionObject) Then
                    blnUpdateIsValid = True
                End If
            Else
                blnUpdateIsValid = True
                If obj.ProfileID <= 0 Then
                    obj.ProfileID = Me.AnonymousProfileID
                End If
            End If

            If blnUpdateIsValid Then
                ' Every stored column except InvoiceNum is overwritten from the object, so a
                ' partly filled WC_Invoice replaces the missing fields with its own defaults. The
                ' WHERE clause matches on InvoiceNum alone, so an invoice number with no row
                ' updates nothing.
                Dim strSQL As String = "Update Invoice Set InvoiceDate = " & WC_Data.GetDateSQLValue(obj.InvoiceDate) & ", AmountPaid = " & obj.AmountPaid.ToString & ", " & _
                                      "ProfileID = " & obj.ProfileID.ToString & ", BillToName = " & WC_Data.GetStringSQLValue(obj.BillToName) & ", BillToAddress1 = " & WC_Data.GetStringSQLValue(obj.BillToAddress1) & ", " & _
                                      "BillToAddress2 = " & WC_Data.GetStringSQLValue(obj.BillToAddress2) & ", BillToCity = " & WC_Data.GetStringSQLValue(obj.BillToCity) & ", BillToState = " & WC_Data.GetStringSQLValue(obj.BillToState) & ", " & _
                                      "BillToZip = " & WC_Data.GetStringSQLValue(obj.BillToZip) & ", BillToZipExt = " & WC_Data.GetStringSQLValue(obj.BillToZipExt) & ", " & _
                                      "ShipToName = " & WC_Data.GetStringSQLValue(obj.ShipToName) & ", ShipToAddress1 = " & WC_Data.GetStringSQLValue(obj.ShipToAddress1) & ", " & _
                                      "ShipToAddress2 = " & WC_Data.GetStringSQLValue(obj.ShipToAddress2) & ", ShipToCity = " & WC_Data.GetStringSQLValue(obj.ShipToCity) & ", ShipToState = " & WC_Data.GetStringSQLValue(obj.ShipToState) & ", " & _
                                      "ShipToZip = " & WC_Data.GetStringSQLValue(obj.ShipToZip) & ", ShipToZipExt = " & WC_Data.GetStringSQLValue(obj.ShipToZipExt) & ", " & _
                                      "Attention = " & WC_Data.GetStringSQLValue(obj.Attention) & ", DateDue = " & WC_Data.GetDateSQLValue(obj.DateDue) & ", Terms = " & WC_Data.GetStringSQLValue(obj.Terms) & ", " & _
                                      "PO = " & WC_Data.GetStringSQLValue(obj.PO) & ", Rep = " & WC_Data.GetStringSQLValue(obj.Rep) & ", " & _
                                      "ShipVia = " & WC_Data.GetStringSQLValue(obj.ShipVia) & ", DiscountType = " & WC_Data.GetStringSQLValue(obj.DiscountType) & ", DiscountAmount = " & obj.DiscountAmount.ToString & ", " & _
                                      "TaxType = " & WC_Data.GetStringSQLValue(obj.TaxType) & ", TaxAmount = " & obj.TaxAmount.ToString & ", " & _
                                      "ShippingCost = " & obj.ShippingCost.ToString & ", TotalCost = " & obj.TotalCost.ToString & ", ReferenceNum = " & WC_Data.GetStringSQLValue(obj.ReferenceNum) & ", " & _
                                      "Memo = " & WC_Data.GetStringSQLValue(obj.Memo) & ", CustComments = " & WC_Data.GetStringSQLValue(obj.CustComments) & ", DateCreated = " & WC_Data.GetDateSQLValueWithTime(obj.DateCreated) & ", " & _
                                      "DateChanged = " & WC_Data.GetDateSQLValueWithTime(obj.DateChanged) & ", ChangedBy = " & WC_Data.GetStringSQLValue(obj.ChangedBy) & ", " & _
                                      "Posted = " & WC_Data.GetBooleanSQLValue(obj.Posted) & ", DatePosted = " & WC_Data.GetDateSQLValue(obj.DatePosted) & ", " & _
                                      "Batch_Creation = " & WC_Data.GetStringSQLValue(obj.Batch_Creation) & ", Batch_Posting = " & WC_Data.GetStringSQLValue(obj.Batch_Posting) & ", InvoiceSent = " & WC_Data.GetBooleanSQLValue(obj.InvoiceSent) & ", " & _
                                      "DateSent = " & WC_Data.GetDateSQLValue(obj.DateSent) & ", SentBy = " & WC_Data.GetStringSQLValue(obj.SentBy) & ", CollectionRep = " & obj.CollectionRep.ToString & ", PostedBy = " & WC_Data.GetStringSQLValue(obj.PostedBy) & ", " & _
                                      "CommunicateWithProfileID = " & obj.CommunicateWithProfileID.ToString & ", ShowMessage = " & WC_Data.GetBooleanSQLValue(obj.ShowMessage) & ", " & _
                                      "ShowPayLink = " & WC_Data.GetBooleanSQLValue(obj.ShowPayLink) & ", DisableAccess = " & WC_Data.GetBooleanSQLValue(obj.DisableAccess) & ", " & _
                                      "NotificationMessage = " & WC_Data.GetStringSQLValue(obj.NotificationMessage) & ", TrackingNumber = " & WC_Data.GetStringSQLValue(obj.TrackingNumber) & ", " & _
                                      "EstimatedCollectionDate = " & WC_Data.GetDateSQLValue(obj.EstimatedCollectionDate) & " Where InvoiceNum = " & obj.InvoiceNum.ToString
                ' Execute this SQL command in the database.
                If Not TransactionConnection Is Nothing Then
                    datCurrent.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)
                Else
                    datCurrent.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
                End If

                ' Audit records are written only after the UPDATE returns, and they describe the
                ' object as passed in.
                Dim audManager As New WC_AuditManager
                audManager.CreateAuditRecordsForDataObject(obj, WC_Audit.AuditActionTypeEnum.Update, "Invoice", "InvoiceNum", obj.InvoiceNum, "", WC_ApplicationManager.ApplicationInstance.WC_UserNum, TransactionConnection, TransactionObject)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            datCurrent.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes invoice record from database.
    ''' </summary>
    ''' <param name="obj">An WC_Invoice Object.</param>
    ''' <remarks></remarks>
    Public Sub Delete(ByVal obj As WC_Invoice, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Dim datCurrent As New WC_Data("")

        Dim blnDeleteIsValid As Boolean = False
        Try
            ' Delete validation only rejects posted invoices; ProfileID is not checked.
            If Not Me.SkipValidation = True Then
                If IsValid(obj, WC_Data.CRUDActionType.Delete, TransactionConnection, TransactionObject) Then
                    blnDeleteIsValid = True
                End If
            Else
                blnDeleteIsValid = True
                ' Dont validate
            End If

            If blnDeleteIsValid Then
                ' Line items are removed through their own manager before the invoice row, one
                ' Delete call each, so no line item is left pointing at a missing invoice number.
                ' Each item's Delete receives the caller's connection and transaction, but the
                ' list itself is read without them.
                Dim invItemMgr As New WC_InvoiceLineItemManager
                For Each invItem As WC_InvoiceLineItem In invItemMgr.GetInvoiceLineItemsForInvoice(obj.InvoiceNum, "")
                    invItemMgr.Delete(invItem, TransactionConnection, TransactionObject)
                Next
                ' The Posted = 0 condition keeps a posted invoice row in place even when
                ' SkipValidation has bypassed the posted check; in that case the statement deletes
                ' nothing.
                Dim strSQL As String = "Delete From Invoice Where Posted = 0 And InvoiceNum = " & obj.InvoiceNum.ToString
                If Not TransactionConnection Is Nothing Then
                    datCurrent.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)
                Else
                    datCurrent.ExecuteDeleteCommand(strSQL, Nothing, Nothing)
                End If

                ' The audit records are built from the object passed in, not from a re-read of the
                ' deleted row.
                Dim audManager As New WC_AuditManager
                audManager.CreateAuditRecordsForDataObject(obj, WC_Audit.AuditActionTypeEnum.Delete, "Invoice", "InvoiceNum", obj.InvoiceNum, "", WC_ApplicationManager.ApplicationInstance.WC_UserNum, TransactionConnection, TransactionObject)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            datCurrent.Dispose()
        End Try
    End Sub


#End Region

    ''' <summary>
    ''' Finds the total cost of all the Invoice Line Items for a given Invoice Number and updates the TotalCost field in the Invoice table.
    ''' </summary>
    ''' <param name="InvoiceNum">An Integer denoting the Invoice Number</param>
    ''' <remarks></remarks>
    Public Sub UpdateTotalCost(ByVal InvoiceNum As Integer, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Dim datCurrent As WC_Data

        ' With a transaction connection, the data layer is built from its connection string and
        ' the UPDATE is sent on that connection, so it sees line items written earlier in the same
        ' transaction.
        If TransactionConnection IsNot Nothing Then
            datCurrent = New WC_Data(TransactionConnection.ConnectionString)
        Else
            datCurrent = New WC_Data("")
        End If
        Try
            ' TotalCost becomes the plain sum of line item Amounts, with no discount, tax or
            ' shipping added. Line items of 40.00 and 12.50 store 52.5, and an invoice without
            ' line items gets 0 because the query wraps SUM in ISNULL.
            Dim dblTotalCost As Double = GetInvoiceLineItemTotalForAnInvoice(InvoiceNum, TransactionConnection, TransactionObject)

            Dim strSQL As String = "Update Invoice Set TotalCost = " & dblTotalCost.ToString & " Where InvoiceNum = " & InvoiceNum.ToString
            datCurrent.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)
        Catch ex As Exception
            Throw ex
        Finally
            datCurrent.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Finds the total Amount Paid of all the Invoice Payments for a given Invoice Number and updates the AmountPaid field in the Invoice table.
    ''' </summary>
    ''' <param name="InvoiceNum">An Integer denoting the Invoice Number</param>
    ''' <remarks></remarks>
    Public Sub UpdateAmountPaid(ByVal InvoiceNum As Integer, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Dim datCurrent As WC_Data
        If TransactionConnection IsNot Nothing Then
            datCurrent = New WC_Data(TransactionConnection.ConnectionString)
        Else
            datCurrent = New WC_Data("")
        End If
        Try
            ' AmountPaid is recalculated from payment rows rather than incremented. Payments of 25
            ' and 10 against any of the invoice's line items store 35, and no payments store 0.
            Dim dblAmountPaid As Double = GetAmountPaidForAnInvoice(InvoiceNum, TransactionConnection, TransactionObject)

            Dim strSQL As String = "Update Invoice Set AmountPaid = " & dblAmountPaid & " Where InvoiceNum = " & InvoiceNum.ToString
            datCurrent.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)
        Catch ex As Exception
            Throw ex
        Finally
            datCurrent.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Returns the total cost of all the Invoice Line Items for an Invoice, given the Invoice Number.
    ''' </summary>
    ''' <param name="InvoiceNumber">An Integer containing the Invoice Number</param>
    ''' <returns>A Double containing the total cost.</returns>
    ''' <remarks></remarks>
    Public Function GetInvoiceLineItemTotalForAnInvoice(ByVal InvoiceNumber As Integer, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing) As Double
        Dim dblTotalCost As Double = 0
        Dim datCurrent As New WC_Data("")
        Try
            ' ISNULL turns the NULL that SUM returns for an invoice with no line items into 0, so
            ' the CDbl conversion below gets a number rather than NULL.
            Dim strSQL As String = "Select ISNULL(sum(Amount), 0) From InvoiceLineItem " & _
                "Where InvoiceNum = " & InvoiceNumber.ToString
            ' The caller's connection and transaction, if any, go to the scalar call, which lets
            ' UpdateTotalCost total line items not yet committed in that transaction.
            dblTotalCost = CDbl(datCurrent.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.NumberType, TransactionConnection, TransactionObject))
        Catch ex As Exception
            Throw ex
        Finally
            datCurrent.Dispose()
        End Try

        Return dblTotalCost
    End Function

    ''' <summary>
    ''' Returns the total Amount Paid of all the Invoice Payments for an Invoice, given the Invoice Number.
    ''' </summary>
    ''' <param name="InvoiceNumber">An Integer containing the Invoice Number</param>
    ''' <returns>A Double containing the total amount.</returns>
    ''' <remarks></remarks>
    Public Function GetAmountPaidForAnInvoice(ByVal InvoiceNumber As Integer, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing) As Double
        Dim dblAmountPaid As Double = 0
        Dim datCurrent As WC_Data
        If TransactionConnection IsNot Nothing Then
            datCurrent = New WC_Data(TransactionConnection.ConnectionString)
        Else
            datCurrent = New WC_Data("")
        End If

        Try
            ' Payments are linked to line items, not to the invoice. The subquery collects the
            ' invoice's LineItemID values, and the outer SUM adds every payment whose
            ' InvoiceLineItemID is among them.
            Dim strSQL As String = "Select ISNULL(Sum(InvoicePayments.Amount), 0) From InvoicePayments Where InvoicePayments.InvoiceLineItemID in (Select InvoiceLineItem.LineItemID From InvoiceLineItem " & _
                "Where InvoiceLineItem.InvoiceNum = " & InvoiceNumber.ToString & ")"
            dblAmountPaid = CDbl(datCurrent.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.NumberType, TransactionConnection, TransactionObject))
        Catch ex As Exception
            Throw ex
        Finally
            datCurrent.Dispose()
        End Try

        Return dblAmountPaid
    End Function

    ''' <summary>
    ''' Provides a generic method to save a collection of invoice records.  The method inspects each
    ''' invoice object's ObjectCollectionState and performs the required action.  The objects save state is 
    ''' set to ObjectSaveState.Saved when the action has successfully been completed.
    ''' </summary>
    ''' <param name="objCollection">A list of WC_Invoice Objects </param>
    ''' <remarks></remarks>
    Public Sub Save(ByVal objCollection As List(Of WC_Invoice))

        Dim datCurrent As New WC_Data("")
        ' The connection is opened here because BeginTransaction requires an open connection.
        ' Every Insert, Update and Delete below shares this one connection and transaction, at
        ' ReadUncommitted isolation, so the batch commits as a whole or not at all.
        datCurrent.Connection.Open()
        Dim TransactionObject As SqlClient.SqlTransaction = datCurrent.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
        Try

            For Each objCurrent As WC_Invoice In objCollection
                ' Any object with InvoiceNum 0 is treated as new whatever its recorded state, so
                ' an unsaved invoice marked Modified or Removed is inserted instead. Objects in a
                ' state with no Case, such as Unchanged, are skipped.
                If objCurrent.InvoiceNum = 0 Then
                    objCurrent.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Added
                End If
                Select Case objCurrent.ObjectCollectionState
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Added
                        Me.Insert(objCurrent, datCurrent.Connection, TransactionObject)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Modified
                        Me.Update(objCurrent, datCurrent.Connection, TransactionObject)
                    Case WC_DataStructureBase.WC_ObjectCollectionState.Removed
                        Me.Delete(objCurrent, datCurrent.Connection, TransactionObject)
                End Select
            Next
            ' Commit happens once, after the whole loop. A throw from any item, including a
            ' validation failure from IsValid, jumps to the Catch before this line.
            TransactionObject.Commit()

            ' States are reset only after a successful commit, and every object, removed ones
            ' included, ends as Unchanged. After a failure the states are left as they were.
            For Each objCurrent As WC_Invoice In objCollection
                objCurrent.ObjectCollectionState = WC_DataStructureBase.WC_ObjectCollectionState.Unchanged
            Next

        Catch ex As Exception
            ' What happens to ex after the rollback is decided by
            ' WC_SQLTransaction.RollBackTransaction; this method does not rethrow it itself.
            WC_SQLTransaction.RollBackTransaction(TransactionObject, ex)
        Finally
            datCurrent.Dispose()
        End Try

    End Sub

#End Region

#Region " General Get Methods "

    ''' <summary>
    ''' General method to Apply Business Rules.Checks to see if an Invoice object is ready to be saved (inserted or updated)
    ''' </summary>
    ''' <param name="obj">An WC_Invoice Object.</param>
    ''' <returns>Returns true if the invoice object passes business rule validation.</returns>
    ''' <remarks></remarks>
    Public Function IsValid(ByVal obj As WC_Invoice, ByVal ActionType As WC_Data.CRUDActionType, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing) As Boolean
        ' Each rule signals failure by throwing an exception with a user-facing message.
        ' blnSuccess is set only after the Select Case completes, so the method returns True or
        ' throws and never returns False. Action types other than the three listed fall straight
        ' through to True.
        Dim blnSuccess As Boolean = False
        Try
            ' Apply Business Rules here.
            Select Case ActionType
                Case WC_Data.CRUDActionType.Insert
                    ' Insert does not reject a missing profile. It changes obj so the invoice is
                    ' owned by AnonymousProfileID, which is 0 if the Settings lookup failed.
                    If obj.ProfileID <= 0 Then
                        obj.ProfileID = Me.AnonymousProfileID
                    End If

                    ' For each line item, the tax manager returns the tax revenue items tied to
                    ' that line's revenue item, and each of them must appear as the ItemNum of
                    ' some line on this same invoice. A line for item 120 whose tax item is 900
                    ' passes only if another line has ItemNum 900; otherwise the first missing tax
                    ' item raises the exception naming both numbers.
                    If obj.InvoiceLineItems.Count > 0 Then
                        Dim tmgr As New WC_TaxManager()
                        tmgr.ConnectionString = Me.ConnectionString
                        For Each item In obj.InvoiceLineItems
                            Dim revitems As List(Of WC_RevenueItem) = tmgr.GetTaxRevenueItemsForTaxableRevenueItem(item.ItemNum)

                            If revitems.Count > 0 Then
                                For Each revItem In revitems
                                    ' revItem is copied into a local before the LINQ query, so the
                                    ' query captures this iteration's item.
                                    Dim matchRevItem = revItem
                                    Dim count = (From q In obj.InvoiceLineItems Where q.ItemNum = matchRevItem.ItemNum).Count
                                    If count = 0 Then
                                        Throw New Exception("The Invoice Line Item '" & item.Descr & "' (Revenue Item Number " & item.ItemNum.ToString & ") is taxable and requires that a tax line item must be on the same invoice with a Revenue Item Number of " & revItem.ItemNum)
                                    End If
                                Next
                            End If
                        Next
                    End If
                Case WC_Data.CRUDActionType.Update
                    ' Update is stricter than Insert here: a non-positive ProfileID is an error
                    ' rather than being defaulted.
                    If obj.ProfileID <= 0 Then
                        Throw New Exception("The ProfileID must be set.")
                    End If
                    ' The posted check reads the stored row, not obj.Posted, inside the caller's
                    ' transaction when one is given, so changing Posted on the object cannot get
                    ' past it.
                    If InvoiceIsPosted(obj.InvoiceNum, TransactionConnection, TransactionObject) Then
                        Throw New Exception("You cannot modify a posted invoice.")
                    End If
                Case WC_Data.CRUDActionType.Delete
                    ' cannot delete a posted invoice
                    If InvoiceIsPosted(obj.InvoiceNum, TransactionConnection, TransactionObject) Then
                        Throw New Exception("You cannot delete a posted invoice.")
                    End If
            End Select

            blnSuccess = True
        Catch ex As Exception
            Throw ex
        End Try

        Return blnSuccess
    End Function

    ''' <summary>
    ''' Provides a list of invoice objects given a list of integers that represent the list of invoice numbers.
    ''' </summary>
    ''' <param name="InvoiceNums">A list of integers that represent invoice numbers.</param>
    ''' <returns>Returns a list of invoice object.</returns>
    ''' <remarks></remarks>
    Public Function GetInvoiceList(ByVal InvoiceNums As List(Of Integer)) As List(Of WC_Invoice)
        Dim colInvoices As New List(Of WC_Invoice)

        Dim datCurrent As New WC_Data("")
        Try
            ' An empty list returns an empty result without querying, since an IN clause with no
            ' values is not valid SQL.
            If InvoiceNums.Count > 0 Then
                Dim strSQL As String = "Select * From Invoice Where InvoiceNum in (" & WC_ListHelper.ConvertListToCommaSeperatedString(InvoiceNums, False) & ")"
                ' Execute this SQL command in the database.
                datCurrent.OpenDataReader(strSQL, CommandType.Text, Nothing)
                Do While datCurrent.DataReader.Read
                    Dim objCurrent As New WC_Invoice
                    MapDataReader(datCurrent.DataReader, objCurrent)
                    ' Runs after MapDataReader, which may already have loaded line items, and
                    ' before ApplyLineItemAdjustments attaches anything.
                    objCurrent.SetCurrentObjectValuesAsObjectOriginalPropertyValues()

                    ' Adjustments attach to the line items MapDataReader loaded, so they appear
                    ' only when IncludeInvoiceLineItemsInDataMapping is also set.
                    If Me.IncludeLineItemAdjustmentsInDataMapping Or Me.IncludePaymentAdjustmentsInDataMapping Then
                        ApplyLineItemAdjustments(objCurrent)
                    End If

                    colInvoices.Add(objCurrent)
                Loop

                datCurrent.CloseDataReader()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            datCurrent.Dispose()
        End Try

        Return colInvoices
    End Function

    Public Function GetInvoiceListByProfileID(ByVal ProfileID As Integer, ByVal StartDate As Date, ByVal EndDate As Date) As List(Of WC_Invoice)
        Dim colInvoices As New List(Of WC_Invoice)

        Dim datCurrent As New WC_Data("")
        Try

            ' Both ends of the date range are inclusive, and both dates are written as short-date
            ' text in the current culture for SQL Server to convert. MapDataReader also loads line
            ' items per row when IncludeInvoiceLineItemsInDataMapping is set.
            Dim strSQL As String = "Select * From Invoice Where ProfileID = " & ProfileID.ToString & " AND InvoiceDate >= '" & StartDate.ToShortDateString & "' AND InvoiceDate <= '" & EndDate.ToShortDateString & "'"
            ' Execute this SQL command in the database.
            datCurrent.OpenDataReader(strSQL, CommandType.Text, Nothing)
            Do While datCurrent.DataReader.Read
                Dim objCurrent As New WC_Invoice
                MapDataReader(datCurrent.DataReader, objCurrent)
                objCurrent.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                colInvoices.Add(objCurrent)
            Loop

            datCurrent.CloseDataReader()

        Catch ex As Exception
            Throw ex
        Finally
            datCurrent.Dispose()
        End Try

        Return colInvoices
    End Function


    Public Function GetInvoiceSummaries(ByVal InvoiceNums As List(Of Integer)) As List(Of WC_InvoiceSummary)
        Dim summaries As New List(Of WC_InvoiceSummary)

        Dim datCurrent As New WC_Data("")
        Try

            If InvoiceNums.Count > 0 Then
                Dim summary As New WC_InvoiceSummary()
                ' prevInvoiceNum starts at -1, so the first row always starts a new summary and
                ' the summary created above is replaced before it is used.
                Dim prevInvoiceNum = -1
                Dim strSQL As String = "Select * From Invoice_View Where InvoiceLineItem_InvoiceNum in (" & WC_ListHelper.ConvertListToCommaSeperatedString(InvoiceNums, False) & ") order by InvoiceLineItem_InvoiceNum"
                datCurrent.OpenDataReader(strSQL, CommandType.Text, Nothing)
                Do While datCurrent.DataReader.Read
                    Dim intInvoiceNum As Integer = WC_Data.GetDataReaderItemValue("InvoiceLineItem_InvoiceNum", datCurrent.DataReader)

                    Dim isNewInvoice As Boolean = False

                    ' Invoice_View returns one row per line item, ordered by invoice number, so
                    ' the rows of one invoice arrive together. A change of number, or a number of
                    ' 0 or less, starts a new summary whose header fields come from that first
                    ' row. For rows 7, 7, 9 the result is two summaries, the first holding two
                    ' line items.
                    If intInvoiceNum <= 0 Or Not prevInvoiceNum = intInvoiceNum Then
                        isNewInvoice = True

                        summary = New WC_InvoiceSummary()
                        summary.InvoiceNum = intInvoiceNum
                        summary.InvoiceDate = WC_Data.GetDataReaderItemValue("Invoice_InvoiceDate", datCurrent.DataReader)
                        summary.DateDue = WC_Data.GetDataReaderItemValue("Invoice_DateDue", datCurrent.DataReader)
                        summary.BillToName = WC_Data.GetDataReaderItemValue("Invoice_BillToName", datCurrent.DataReader)
                        summary.BillToAddress1 = WC_Data.GetDataReaderItemValue("Invoice_BillToAddress1", datCurrent.DataReader)
                        summary.BillToAddress2 = WC_Data.GetDataReaderItemValue("Invoice_BillToAddress2", datCurrent.DataReader)
                        summary.BillToCity = WC_Data.GetDataReaderItemValue("Invoice_BillToCity", datCurrent.DataReader)
                        summary.BillToState = WC_Data.GetDataReaderItemValue("Invoice_BillToState", datCurrent.DataReader)
                        summary.BillToZip = WC_Data.GetDataReaderItemValue("Invoice_BillToZip", datCurrent.DataReader)
                        summary.BillToZipExt = WC_Data.GetDataReaderItemValue("Invoice_BillToZipExt", datCurrent.DataReader)
                        summary.ShipToName = WC_Data.GetDataReaderItemValue("Invoice_ShipToName", datCurrent.DataReader)
                        summary.ShipToAddress1 = WC_Data.GetDataReaderItemValue("Invoice_ShipToAddress1", datCurrent.DataReader)
                        summary.ShipToAddress2 = WC_Data.GetDataReaderItemValue("Invoice_ShipToAddress2", datCurrent.DataReader)
                        summary.ShipToCity = WC_Data.GetDataReaderItemValue("Invoice_ShipToCity", datCurrent.DataReader)
                        summary.ShipToState = WC_Data.GetDataReaderItemValue("Invoice_ShipToState", datCurrent.DataReader)
                        summary.ShipToZip = WC_Data.GetDataReaderItemValue("Invoice_ShipToZip", datCurrent.DataReader)
                        summary.ShipToZipExt = WC_Data.GetDataReaderItemValue("Invoice_ShipToZipExt", datCurrent.DataReader)
                        summary.Attention = WC_Data.GetDataReaderItemValue("Invoice_Attention", datCurrent.DataReader)
                        summary.ProfileId = WC_Data.GetDataReaderItemValue("Invoice_ProfileId", datCurrent.DataReader)

                    End If


                    Dim summaryLineItem As New WC_LineItemSummary()
                    summaryLineItem.LineItemId = WC_Data.GetDataReaderItemValue("InvoiceLineItem_LineItemId", datCurrent.DataReader)
                    summaryLineItem.InvoiceNum = WC_Data.GetDataReaderItemValue("InvoiceLineItem_InvoiceNum", datCurrent.DataReader)
                    summaryLineItem.ApplyDate = WC_Data.GetDataReaderItemValue("InvoiceLineItem_ApplyDate", datCurrent.DataReader)
                    summaryLineItem.ItemNum = WC_Data.GetDataReaderItemValue("InvoiceLineItem_ItemNum", datCurrent.DataReader)
                    summaryLineItem.ItemName = WC_Data.GetDataReaderItemValue("RevenueItems_ItemName", datCurrent.DataReader)
                    summaryLineItem.Descr = WC_Data.GetDataReaderItemValue("InvoiceLineItem_Descr", datCurrent.DataReader)
                    ' The three adjusted amounts come from columns computed by the view and are
                    ' converted with CDec.
                    summaryLineItem.AdjustedLineItemAmount = CDec(WC_Data.GetDataReaderItemValue("AdjustedLineItemAmount", datCurrent.DataReader))
                    summaryLineItem.AdjustedAmountPaid = CDec(WC_Data.GetDataReaderItemValue("AdjustedPaymentAmount", datCurrent.DataReader))
                    summaryLineItem.AdjustedAmountDue = CDec(WC_Data.GetDataReaderItemValue("AdjustedAmountDue", datCurrent.DataReader))

                    ' Every row, including the one that started a summary, contributes exactly one
                    ' line item summary.
                    summary.LineItems.Add(summaryLineItem)


                    If isNewInvoice Then
                        ' The summary is added to the list once, when it is created. Later rows
                        ' add line items to the same object through the summary variable, so those
                        ' items show up in the list without the summary being added again.
                        summaries.Add(summary)
                    End If

                    prevInvoiceNum = intInvoiceNum
                Loop

                datCurrent.CloseDataReader()
            End If

        Catch ex As Exception
            Throw ex
        Finally
            datCurrent.Dispose()
        End Try

        Return summaries
    End Function

    ''' <summary>
    ''' A ProfileID of 0 or less returns an empty list without querying. An invoice whose number has
    ''' no InvoiceLineItem_InvoiceNum rows in Invoice_View yields no summary, so invoices without
    ''' line items are dropped even though their numbers are collected here.
    ''' </summary>
    Public Function GetInvoiceSummariesByProfileID(ByVal ProfileID As Integer) As List(Of WC_InvoiceSummary)
        Dim summaries As New List(Of WC_InvoiceSummary)
        Dim invoiceNums As New List(Of Integer)

        Dim datCurrent As New WC_Data("")

        Try

            If ProfileID > 0 Then
                Dim strSQL As String = "Select InvoiceNum From Invoice WITH(NOLOCK) Where ProfileID = " & ProfileID.ToString

                ' Execute this SQL command in the database.
                datCurrent.OpenDataReader(strSQL, CommandType.Text, Nothing)
                Do While datCurrent.DataReader.Read
                    invoiceNums.Add(datCurrent.DataReader.GetInt32(0))
                Loop

                datCurrent.CloseDataReader()

                summaries = GetInvoiceSummaries(invoiceNums)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            datCurrent.Dispose()
        End Try

        Return summaries
    End Function

    ''' <summary>
    ''' Filters for GetInvoiceSummariesByProfileIDAndStatus; All adds no condition.
    ''' </summary>
    Public Enum InvoiceStatusEnum
        All
        AmountPaid
        AmountDue
        Unbalanced
    End Enum
    Public Function GetInvoiceSummariesByProfileIDAndStatus(ByVal ProfileID As Integer, ByVal InvoiceStatus As InvoiceStatusEnum) As List(Of WC_InvoiceSummary)
        Dim summaries As New List(Of WC_InvoiceSummary)
        Dim invoiceNums As New List(Of Integer)

        Dim datCurrent As New WC_Data("")

        Try

            If ProfileID > 0 Then
                Dim strSQL As New System.Text.StringBuilder("SELECT InvoiceNum FROM Invoice WITH(NOLOCK) WHERE ProfileID = @ProfileID")
                ' Each status compares a per-invoice sum over Invoice_View rows. AmountPaid needs
                ' total adjusted payments above 0, AmountDue needs total adjusted amount due above
                ' 0, and Unbalanced needs that total to be anything but 0. An overpaid invoice due
                ' -15 is Unbalanced but not AmountDue. An invoice with no view rows sums to NULL,
                ' fails every comparison and appears only under All.
                If InvoiceStatus = InvoiceStatusEnum.AmountPaid Then
                    strSQL.Append(" AND (select sum(AdjustedPaymentAmount) from Invoice_View Where Invoice_InvoiceNum = Invoice.InvoiceNum) > 0")
                ElseIf InvoiceStatus = InvoiceStatusEnum.AmountDue Then
                    strSQL.Append(" AND (select sum(AdjustedAmountDue) from Invoice_View Where Invoice_InvoiceNum = Invoice.InvoiceNum) > 0")
                ElseIf InvoiceStatus = InvoiceStatusEnum.Unbalanced Then
                    strSQL.Append(" AND (select sum(AdjustedAmountDue) from Invoice_View Where Invoice_InvoiceNum = Invoice.InvoiceNum) <> 0")
                End If

                ' ProfileID is sent as a BigInt parameter on the data layer's command rather than
                ' concatenated into the text. The parameter is added before OpenDataReader runs
                ' the query.
                datCurrent.AddParameterToSQLCommand("@ProfileID", SqlDbType.BigInt)
                datCurrent.SetSQLCommandParameterValue("@ProfileID", ProfileID)
                datCurrent.ValidateSQLExpression = False

                ' Execute this SQL command in the database.
                datCurrent.OpenDataReader(strSQL.ToString, CommandType.Text, Nothing)
                Do While datCurrent.DataReader.Read
                    invoiceNums.Add(datCurrent.DataReader.GetInt32(0))
                Loop

                datCurrent.CloseDataReader()

                ' The numbers collected here go to GetInvoiceSummaries, which runs its own query
                ' on a separate data layer object.
                summaries = GetInvoiceSummaries(invoiceNums)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            datCurrent.Dispose()
        End Try

        Return summaries
    End Function

    ''' <summary>
    ''' Provides a list of invoice objects given a Profile Id. Only the base table records will be available for each invoice object.
    ''' </summary>
    ''' <param name="ProfileID">An Integer denoting the LinkSys Profile ID.</param>
    ''' <returns>Returns a list of invoice objects.</returns>
    ''' <remarks></remarks>
    Public Function GetInvoiceListByProfileID(ByVal ProfileID As Integer) As List(Of WC_Invoice)
        Dim colInvoices As New List(Of WC_Invoice)

        Dim datCurrent As New WC_Data("")
        Try

            ' There is no guard on ProfileID, so any value, including 0, is queried as is. Line
            ' items are still loaded per row by MapDataReader when
            ' IncludeInvoiceLineItemsInDataMapping is set.
            Dim strSQL As String = "Select * From Invoice WITH(NOLOCK) Where ProfileID = " & ProfileID.ToString
            ' Execute this SQL command in the database.
            datCurrent.OpenDataReader(strSQL, CommandType.Text, Nothing)
            Do While datCurrent.DataReader.Read
                Dim objCurrent As New WC_Invoice
                MapDataReader(datCurrent.DataReader, objCurrent)
                objCurrent.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                colInvoices.Add(objCurrent)
            Loop

            datCurrent.CloseDataReader()

        Catch ex As Exception
            Throw ex
        Finally
            datCurrent.Dispose()
        End Try

        Return colInvoices
    End Function

    ''' <summary>
    ''' Returns one invoice object.  Line items, payments and adjustments are included according to the
    ''' IncludeInvoiceLineItemsInDataMapping, IncludeInvoicePaymentsInDataMapping and adjustment mapping properties.
    ''' </summary>
    ''' <param name="InvoiceNum">An Integer denoting the Invoice Number.</param>
    ''' <returns>A Invoice Object.</returns>
    ''' <remarks></remarks>
    Public Function GetInvoiceByInvoiceNum(ByVal InvoiceNum As Integer, Optional ByVal ConnectionString As String = "") As WC_Invoice
        Dim objInvoice As New WC_Invoice
        Dim datCurrent As WC_Data
        ' The manager's own ConnectionString takes precedence for the invoice query, and the
        ' argument is used only when the manager has none. With both set, the argument is ignored
        ' here but is still passed to the line item lookup below.
        If Me.ConnectionString = "" And ConnectionString = "" Then
            datCurrent = InitializeDataAccessLayer()
        ElseIf Me.ConnectionString = "" And Not ConnectionString = "" Then
            datCurrent = InitializeDataAccessLayer(ConnectionString)
        Else
            datCurrent = InitializeDataAccessLayer(Me.ConnectionString)
        End If
        Try
            Dim strSQL As String = "Select Top 1 * From Invoice WITH(NOLOCK) Where InvoiceNum = " & InvoiceNum.ToString
            ' Execute this SQL command in the database.
            datCurrent.OpenDataReader(strSQL, CommandType.Text, Nothing)
            ' Top 1 limits the loop to one row. When no row matches, the method still returns the
            ' new WC_Invoice created above, never Nothing, with no field read from the database.
            Do While datCurrent.DataReader.Read
                MapDataReader(datCurrent.DataReader, objInvoice)
                objInvoice.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
            Loop

            datCurrent.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            datCurrent.Dispose()
        End Try

        If Me.IncludeInvoiceLineItemsInDataMapping Then
            ' Create invoice line items collection object.
            Dim objInvoicelineItemManager As New WC_InvoiceLineItemManager
            ' This assignment replaces any line items MapDataReader attached while mapping the
            ' row. This lookup receives the ConnectionString argument rather than the manager's
            ' own.
            objInvoice.InvoiceLineItems = WC_DataModelBridge.ConvertListTo(Of TeltaTia.WC_InvoiceLineItem)(objInvoicelineItemManager.GetInvoiceLineItemsForInvoice(InvoiceNum, ConnectionString))
        End If

        If Me.IncludeInvoicePaymentsInDataMapping Then
            ' Payments are fetched with one call per line item, so they depend on the line items
            ' loaded above. The payment manager uses the manager's ConnectionString, not the
            ' argument.
            Dim invoicePaymentManager As New WC_InvoicePaymentManager(Nothing, Nothing)
            invoicePaymentManager.ConnectionString = Me.ConnectionString
            For Each lineItem In objInvoice.InvoiceLineItems
                lineItem.InvoicePayments = WC_DataModelBridge.ConvertListTo(Of TeltaTia.WC_InvoicePayment)(invoicePaymentManager.GetInvoicePaymentsForLineItem(WC_ListHelper.ConvertIntegerToListOfInteger(lineItem.LineItemID)))
            Next
        End If

        ' Adjustments run last because they attach to the line items and payments loaded above.
        If Me.IncludeLineItemAdjustmentsInDataMapping Or Me.IncludePaymentAdjustmentsInDataMapping Then
            ApplyLineItemAdjustments(objInvoice)
        End If

        Return objInvoice
    End Function

    ''' <summary>
    ''' Provides a list of invoice objects given a Post Batch number.
    ''' </summary>
    ''' <param name="BatchNumber">A String containing a Post Batch Number</param>
    ''' <returns>Returns a list of invoice objects.</returns>
    ''' <remarks></remarks>
    Public Function GetInvoicesByPostingBatch(ByVal BatchNumber As String) As List(Of WC_Invoice)
        Dim colInvoices As New List(Of WC_Invoice)

        Dim datCurrent As New WC_Data("")
        Try
            ' Matches invoices whose posting batch equals the given text exactly, formatted into a
            ' SQL literal by GetStringSQLValue.
            Dim strSQL As String = "Select * From Invoice Where Batch_Posting = " & WC_Data.GetStringSQLValue(BatchNumber)
            ' Execute this SQL command in the database.
            datCurrent.OpenDataReader(strSQL, CommandType.Text, Nothing)
            Do While datCurrent.DataReader.Read
                Dim objInvoice As New WC_Invoice
                MapDataReader(datCurrent.DataReader, objInvoice)
                objInvoice.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                colInvoices.Add(objInvoice)
            Loop

            datCurrent.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            datCurrent.Dispose()
        End Try

        Return colInvoices
    End Function

    Public Function GetInvoicesByEventSignUpID(ByVal EventSignUpID As Integer) As List(Of WC_Invoice)
        Dim colInvoices As New List(Of WC_Invoice)

        Dim datCurrent As New WC_Data("")
        Try
            ' The join yields one row per matching line item, so an invoice with several line
            ' items for the same sign-up appears several times in the result.
            Dim strSQL As String = "Select * From Invoice Inner Join InvoiceLineItem on Invoice.InvoiceNum = InvoiceLineItem.InvoiceNum Where InvoiceLineItem.EventSignUpID = " & EventSignUpID.ToString
            ' Execute this SQL command in the database.
            datCurrent.OpenDataReader(strSQL, CommandType.Text, Nothing)
            Do While datCurrent.DataReader.Read
                Dim objInvoice As New WC_Invoice
                MapDataReader(datCurrent.DataReader, objInvoice)
                objInvoice.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                colInvoices.Add(objInvoice)
            Loop

            datCurrent.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            datCurrent.Dispose()
        End Try

        Return colInvoices
    End Function

    Public Function GetInvoiceByEventIDProfileIDBatchCreationNum(ByVal EventID As Integer, ByVal ProfileID As Integer, ByVal BatchCreationNumber As String) As WC_Invoice
        Dim objInvoice As New WC_Invoice
        Dim datCurrent As New WC_Data("")
        Try
            ' Only unposted invoices qualify, found through a line item whose EventSignUpID
            ' belongs to the given event and profile. Single quotes in the batch number are
            ' doubled so the value stays inside its SQL literal. Without a match, the blank
            ' WC_Invoice created above is returned.
            Dim strSQL As String = "Select Top 1 Invoice.* From EventSignUps Inner Join InvoiceLineItem On EventSignUps.EventSignUpID = InvoiceLineItem.EventSignUpID Inner Join Invoice On InvoiceLineItem.InvoiceNum = Invoice.InvoiceNum Where Invoice.Posted = 0 AND EventSignUps.ProfileID = " & ProfileID.ToString & " AND EventSignUps.EventID = " & EventID.ToString & " AND  Invoice.Batch_Creation = '" & Replace(BatchCreationNumber, "'", "''") & "'"
            ' Execute this SQL command in the database.
            datCurrent.OpenDataReader(strSQL, CommandType.Text, Nothing)
            Do While datCurrent.DataReader.Read
                Dim objCurrent As New WC_Invoice
                MapDataReader(datCurrent.DataReader, objCurrent)
                objCurrent.SetCurrentObjectValuesAsObjectOriginalPropertyValues()
                objInvoice = objCurrent
            Loop

            datCurrent.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            datCurrent.Dispose()
        End Try

        Return objInvoice
    End Function

    Public Function GetAdjustedAmountDue(ByVal InvoiceNum As Integer) As Double
        Dim result As Double = 0.0

        Dim datCurrent As WC_Data = InitializeDataAccessLayer()
        ' Each Invoice_View row's AdjustedAmountDue is rounded to 2 places before summing, so the
        ' total is a sum of rounded amounts: rows of 10.126 and 5.333 give 10.13 + 5.33 = 15.46.
        ' The scalar result is converted to Double on assignment.
        Dim strSQL As String = "select sum(round(AdjustedAmountDue, 2)) from Invoice_View Where Invoice_InvoiceNum  = " & InvoiceNum.ToString
        result = datCurrent.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.NumberType, Nothing, Nothing)

        datCurrent.Dispose()
        Return result
    End Function

    Public Function GetOpenInvoicesByProfileID(ByVal ProfileID As Integer) As List(Of WC_Invoice)
        ' These two flags are set on the instance and never restored, so every later call on this
        ' manager also loads line items with adjusted amounts due. MapDataReader loads each row's
        ' line items while this reader is still open.
        Me.IncludeAdjustedAmountDueInDataMapping = True
        Me.IncludeInvoiceLineItemsInDataMapping = True


        Dim colInvoices As New List(Of WC_Invoice)

        Dim datCurrent As New WC_Data("")
        Try
            ' An invoice counts as open when any single view row has a rounded AdjustedAmountDue
            ' above 0, not when the invoice total does. An invoice with lines due 10 and -10 is
            ' returned even though its AdjustedAmountDue column, the rounded sum, is 0. The
            ' computed column is named AdjustedAmountDue so MapDataReader picks it up.
            Dim strSQL As String = "Select Invoice.*, AdjustedAmountDue = (select sum(round(AdjustedAmountDue, 2)) from Invoice_View Where Invoice_InvoiceNum  = Invoice.InvoiceNum) " & _
                "From Invoice Where Invoice.InvoiceNum in (select Invoice_InvoiceNum from Invoice_View Where Round(AdjustedAmountDue, 2) > 0 And Invoice_ProfileID = " & ProfileID.ToString & ")"

            ' Execute this SQL command in the database.
            datCurrent.OpenDataReader(strSQL, CommandType.Text, Nothing)
            Do While datCurrent.DataReader.Read
                Dim objCurrent As New WC_Invoice
                MapDataReader(datCurrent.DataReader, objCurrent)
                objCurrent.SetCurrentObjectValuesAsObjectOriginalPropertyValues()

                colInvoices.Add(objCurrent)
            Loop

            datCurrent.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            datCurrent.Dispose()
        End Try

        Return colInvoices
    End Function

    Public Function GetOpenInvoices() As List(Of WC_Invoice)
        ' Sets the same two instance flags as GetOpenInvoicesByProfileID, and they stay set for
        ' later calls.
        Me.IncludeAdjustedAmountDueInDataMapping = True
        Me.IncludeInvoiceLineItemsInDataMapping = True


        Dim colInvoices As New List(Of WC_Invoice)

        Dim datCurrent As New WC_Data("")
        Try
            ' Same query as GetOpenInvoicesByProfileID without the profile filter, so it returns
            ' open invoices for every profile.
            Dim strSQL As String = "Select Invoice.*, AdjustedAmountDue = (select sum(round(AdjustedAmountDue, 2)) from Invoice_View Where Invoice_InvoiceNum  = Invoice.InvoiceNum) " & _
                "From Invoice Where Invoice.InvoiceNum in (select Invoice_InvoiceNum from Invoice_View Where Round(AdjustedAmountDue, 2) > 0)"

            ' Execute this SQL command in the database.
            datCurrent.OpenDataReader(strSQL, CommandType.Text, Nothing)
            Do While datCurrent.DataReader.Read
                Dim objCurrent As New WC_Invoice
                MapDataReader(datCurrent.DataReader, objCurrent)
                objCurrent.SetCurrentObjectValuesAsObjectOriginalPropertyValues()

                colInvoices.Add(objCurrent)
            Loop

            datCurrent.CloseDataReader()
        Catch ex As Exception
            Throw ex
        Finally
            datCurrent.Dispose()
        End Try

        Return colInvoices
    End Function


#End Region

#Region "Data Mapping"

    ''' <summary>
    ''' Itemizes a SqlClient.SqlDataReader's columns and matches it to a property within an invoice object.
    ''' </summary>
    ''' <param name="DataReader">An SqlClient.SqlDataReader Object</param>
    ''' <param name="obj">An WC_Invoice Object</param>
    ''' <remarks></remarks>
    Public Shared Sub MapDataReaderToObject(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_Invoice)
        ' The throwaway manager has default flags, so only the row's columns are mapped and no
        ' line items are loaded. Its constructor still runs the Settings lookup on every call,
        ' with failures swallowed.
        Dim dmgr As New WC_InvoiceManager("")
        dmgr.MapDataReader(DataReader, obj)
    End Sub

    Public Sub MapDataReader(ByVal DataReader As SqlClient.SqlDataReader, ByVal obj As WC_Invoice)

        ' Every column is guarded by DataReaderHasColumn, so one mapper serves SELECT *, joined
        ' results and queries with extra computed columns. A missing column leaves that property
        ' at whatever value obj already has.
        If WC_Data.DataReaderHasColumn("InvoiceNum", DataReader) = True Then
            obj.InvoiceNum = CType(WC_Data.GetDataReaderItemValue("InvoiceNum", DataReader), Integer)
        End If
        If WC_Data.DataReaderHasColumn("InvoiceDate", DataReader) = True Then
            obj.InvoiceDate = CType(WC_Data.GetDataReaderItemValue("InvoiceDate", DataReader), Date)
        End If
        If WC_Data.DataReaderHasColumn("AmountPaid", DataReader) = True Then
            obj.AmountPaid = CType(WC_Data.GetDataReaderItemValue("AmountPaid", DataReader), Double)
        End If
        If WC_Data.DataReaderHasColumn("ProfileID", DataReader) = True Then
            obj.ProfileID = CType(WC_Data.GetDataReaderItemValue("ProfileID", DataReader), Integer)
        End If
        If WC_Data.DataReaderHasColumn("BillToName", DataReader) = True Then
            obj.BillToName = CType(WC_Data.GetDataReaderItemValue("BillToName", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("BillToAddress1", DataReader) = True Then
            obj.BillToAddress1 = CType(WC_Data.GetDataReaderItemValue("BillToAddress1", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("BillToAddress2", DataReader) = True Then
            obj.BillToAddress2 = CType(WC_Data.GetDataReaderItemValue("BillToAddress2", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("BillToCity", DataReader) = True Then
            obj.BillToCity = CType(WC_Data.GetDataReaderItemValue("BillToCity", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("BillToState", DataReader) = True Then
            obj.BillToState = CType(WC_Data.GetDataReaderItemValue("BillToState", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("BillToZip", DataReader) = True Then
            obj.BillToZip = CType(WC_Data.GetDataReaderItemValue("BillToZip", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("BillToZipExt", DataReader) = True Then
            obj.BillToZipExt = CType(WC_Data.GetDataReaderItemValue("BillToZipExt", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("ShipToName", DataReader) = True Then
            obj.ShipToName = CType(WC_Data.GetDataReaderItemValue("ShipToName", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("ShipToAddress1", DataReader) = True Then
            obj.ShipToAddress1 = CType(WC_Data.GetDataReaderItemValue("ShipToAddress1", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("ShipToAddress2", DataReader) = True Then
            obj.ShipToAddress2 = CType(WC_Data.GetDataReaderItemValue("ShipToAddress2", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("ShipToCity", DataReader) = True Then
            obj.ShipToCity = CType(WC_Data.GetDataReaderItemValue("ShipToCity", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("ShipToState", DataReader) = True Then
            obj.ShipToState = CType(WC_Data.GetDataReaderItemValue("ShipToState", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("ShipToZip", DataReader) = True Then
            obj.ShipToZip = CType(WC_Data.GetDataReaderItemValue("ShipToZip", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("ShipToZipExt", DataReader) = True Then
            obj.ShipToZipExt = CType(WC_Data.GetDataReaderItemValue("ShipToZipExt", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("Attention", DataReader) = True Then
            obj.Attention = CType(WC_Data.GetDataReaderItemValue("Attention", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("DateDue", DataReader) = True Then
            obj.DateDue = CType(WC_Data.GetDataReaderItemValue("DateDue", DataReader), Date)
        End If
        If WC_Data.DataReaderHasColumn("Terms", DataReader) = True Then
            obj.Terms = CType(WC_Data.GetDataReaderItemValue("Terms", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("PO", DataReader) = True Then
            obj.PO = CType(WC_Data.GetDataReaderItemValue("PO", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("Rep", DataReader) = True Then
            obj.Rep = CType(WC_Data.GetDataReaderItemValue("Rep", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("ShipVia", DataReader) = True Then
            obj.ShipVia = CType(WC_Data.GetDataReaderItemValue("ShipVia", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("DiscountType", DataReader) = True Then
            obj.DiscountType = CType(WC_Data.GetDataReaderItemValue("DiscountType", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("DiscountAmount", DataReader) = True Then
            obj.DiscountAmount = CType(WC_Data.GetDataReaderItemValue("DiscountAmount", DataReader), Double)
        End If
        If WC_Data.DataReaderHasColumn("TaxType", DataReader) = True Then
            obj.TaxType = CType(WC_Data.GetDataReaderItemValue("TaxType", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("TaxAmount", DataReader) = True Then
            obj.TaxAmount = CType(WC_Data.GetDataReaderItemValue("TaxAmount", DataReader), Double)
        End If
        If WC_Data.DataReaderHasColumn("ShippingCost", DataReader) = True Then
            obj.ShippingCost = CType(WC_Data.GetDataReaderItemValue("ShippingCost", DataReader), Double)
        End If
        If WC_Data.DataReaderHasColumn("TotalCost", DataReader) = True Then
            obj.TotalCost = CType(WC_Data.GetDataReaderItemValue("TotalCost", DataReader), Double)
        End If
        If WC_Data.DataReaderHasColumn("ReferenceNum", DataReader) = True Then
            obj.ReferenceNum = CType(WC_Data.GetDataReaderItemValue("ReferenceNum", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("Memo", DataReader) = True Then
            obj.Memo = CType(WC_Data.GetDataReaderItemValue("Memo", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("CustComments", DataReader) = True Then
            obj.CustComments = CType(WC_Data.GetDataReaderItemValue("CustComments", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("DateCreated", DataReader) = True Then
            obj.DateCreated = CType(WC_Data.GetDataReaderItemValue("DateCreated", DataReader), Date)
        End If
        If WC_Data.DataReaderHasColumn("DateChanged", DataReader) = True Then
            obj.DateChanged = CType(WC_Data.GetDataReaderItemValue("DateChanged", DataReader), Date)
        End If
        If WC_Data.DataReaderHasColumn("ChangedBy", DataReader) = True Then
            obj.ChangedBy = CType(WC_Data.GetDataReaderItemValue("ChangedBy", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("Posted", DataReader) = True Then
            obj.Posted = CType(WC_Data.GetDataReaderItemValue("Posted", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("DatePosted", DataReader) = True Then
            obj.DatePosted = CType(WC_Data.GetDataReaderItemValue("DatePosted", DataReader), Date)
        End If
        If WC_Data.DataReaderHasColumn("Batch_Creation", DataReader) = True Then
            obj.Batch_Creation = CType(WC_Data.GetDataReaderItemValue("Batch_Creation", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("Batch_Posting", DataReader) = True Then
            obj.Batch_Posting = CType(WC_Data.GetDataReaderItemValue("Batch_Posting", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("InvoiceSent", DataReader) = True Then
            obj.InvoiceSent = CType(WC_Data.GetDataReaderItemValue("InvoiceSent", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("DateSent", DataReader) = True Then
            obj.DateSent = CType(WC_Data.GetDataReaderItemValue("DateSent", DataReader), Date)
        End If
        If WC_Data.DataReaderHasColumn("SentBy", DataReader) = True Then
            obj.SentBy = CType(WC_Data.GetDataReaderItemValue("SentBy", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("CollectionRep", DataReader) = True Then
            obj.CollectionRep = CType(WC_Data.GetDataReaderItemValue("CollectionRep", DataReader), Integer)
        End If
        If WC_Data.DataReaderHasColumn("PostedBy", DataReader) = True Then
            obj.PostedBy = CType(WC_Data.GetDataReaderItemValue("PostedBy", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("CommunicateWithProfileID", DataReader) = True Then
            obj.CommunicateWithProfileID = CType(WC_Data.GetDataReaderItemValue("CommunicateWithProfileID", DataReader), Integer)
        End If
        If WC_Data.DataReaderHasColumn("ShowMessage", DataReader) = True Then
            obj.ShowMessage = CType(WC_Data.GetDataReaderItemValue("ShowMessage", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("ShowPayLink", DataReader) = True Then
            obj.ShowPayLink = CType(WC_Data.GetDataReaderItemValue("ShowPayLink", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("DisableAccess", DataReader) = True Then
            obj.DisableAccess = CType(WC_Data.GetDataReaderItemValue("DisableAccess", DataReader), Boolean)
        End If
        If WC_Data.DataReaderHasColumn("NotificationMessage", DataReader) = True Then
            obj.NotificationMessage = CType(WC_Data.GetDataReaderItemValue("NotificationMessage", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("TrackingNumber", DataReader) = True Then
            obj.TrackingNumber = CType(WC_Data.GetDataReaderItemValue("TrackingNumber", DataReader), String)
        End If
        If WC_Data.DataReaderHasColumn("EstimatedCollectionDate", DataReader) = True Then
            obj.EstimatedCollectionDate = CType(WC_Data.GetDataReaderItemValue("EstimatedCollectionDate", DataReader), Date)
        End If
        ' The line item manager is created once per invoice manager and reused for every row
        ' mapped afterwards, so a ConnectionString change made after the first load does not reach
        ' it. Its IncludeAdjustedAmountDueInDataMapping is switched on here and never back off.
        ' One line item query runs per mapped invoice row.
        If IncludeInvoiceLineItemsInDataMapping Then
            ' Create invoice line items collection object.
            If mobj_InvoiceLineItemManager Is Nothing Then
                mobj_InvoiceLineItemManager = New WC_InvoiceLineItemManager
                mobj_InvoiceLineItemManager.ConnectionString = Me.ConnectionString
            End If

            If Me.IncludeAdjustedAmountDueInDataMapping Then
                mobj_InvoiceLineItemManager.IncludeAdjustedAmountDueInDataMapping = True
            End If

            obj.InvoiceLineItems = WC_DataModelBridge.ConvertListTo(Of TeltaTia.WC_InvoiceLineItem)(mobj_InvoiceLineItemManager.GetInvoiceLineItemsForInvoice(obj.InvoiceNum, ""))

        End If

        ' AdjustedAmountDue is mapped after the line items. Among the queries here, only the two
        ' open-invoice queries supply that column.
        If WC_Data.DataReaderHasColumn("AdjustedAmountDue", DataReader) = True Then
            obj.AdjustedAmountDue = CType(WC_Data.GetDataReaderItemValue("AdjustedAmountDue", DataReader), Double)
        End If
    End Sub

#End Region

    Public Function GetInvoiceEmail(ByVal intInvoiceNum As Integer) As String
        ' The line item flag is forced on for the lookup and put back afterwards, so the caller's
        ' setting survives a normal return.
        Dim savedInvoiceSetting As Boolean = Me.IncludeInvoiceLineItemsInDataMapping

        Dim mgr As New WC_ProfileRelationManager()
        Me.IncludeInvoiceLineItemsInDataMapping = True
        Dim inv As WC_Invoice = Me.GetInvoiceByInvoiceNum(intInvoiceNum, "")
        Me.IncludeInvoiceLineItemsInDataMapping = savedInvoiceSetting

        Dim email As String = ""
        ' Recipients are tried in a fixed order, and the first non-blank result wins: the
        ' invoice's CommunicateWithProfileID, the billing contact of the invoice's profile, all
        ' main-contact relations of that profile, and finally the profile's own email.
        If inv.CommunicateWithProfileID > 0 Then
            email = WC_ProfileManager.GetProfileEmail(inv.CommunicateWithProfileID, "")
        End If

        If String.IsNullOrWhiteSpace(email) AndAlso inv.ProfileID > 0 Then
            Dim billingContactId = mgr.GetBillingContactProfileId(inv.ProfileID, "")
            If billingContactId > 0 Then
                email = WC_ProfileManager.GetProfileEmail(billingContactId, "")
            End If
        End If

        If String.IsNullOrWhiteSpace(email) Then
            Dim rels = mgr.GetProfileRelationsListByProfileID(inv.ProfileID)
            ' Get all profile relations that are a Main Contact
            Dim mainContacts = (From rel In rels Where rel.MainContact).ToList() ' If all relations are Main Contact and they're all associated to the same client, then they'll all have the same email address.
            ' Get the email for each main contact
            If mainContacts.Any() Then
                ' Each main contact's email is looked up separately, and blank addresses are
                ' dropped before joining. If every main contact is blank, the join yields an empty
                ' string and the last fallback runs.
                Dim mainContactEmails = (From mainContact In mainContacts Select WC_ProfileManager.GetProfileEmail(mainContact.RelProfileID, "")).ToList()
                If mainContactEmails.Any() Then
                    ' Combine all emails if there's more than one.
                    email = String.Join(";", From q In mainContactEmails Where Not String.IsNullOrWhiteSpace(q) Select q)
                End If
            End If
        End If

        If String.IsNullOrWhiteSpace(email) Then
            ' The final fallback uses inv.ProfileID directly. Its result may still be blank and is
            ' returned as is.
            email = WC_ProfileManager.GetProfileEmail(inv.ProfileID, "")
        End If

        Return email
    End Function


#Region " Private Methods "


#End Region

#Region " Public Shared Methods "
    ''' <summary>
    ''' Does nothing unless IncludeLineItemAdjustmentsInDataMapping is True. Payment adjustments are
    ''' nested inside the line item loop, so they are loaded only alongside line item adjustments.
    ''' It works on whatever InvoiceLineItems and InvoicePayments are already on the invoice, making
    ''' one adjustment query per line item and one per payment.
    ''' </summary>
    Private Sub ApplyLineItemAdjustments(ByVal objInvoice As WC_Invoice)
        Dim admgr As New WC_AdjustmentManager()
        admgr.ConnectionString = ConnectionString

        If Me.IncludeLineItemAdjustmentsInDataMapping Then
            For Each li In objInvoice.InvoiceLineItems
                li.Adjustments = WC_DataModelBridge.ConvertListTo(Of TeltaTia.WC_Adjustment)(admgr.GetAdjustmentsForInvoiceLineItem(li.LineItemID))
                If Me.IncludePaymentAdjustmentsInDataMapping Then
                    For Each pmt As TeltaTia.WC_InvoicePayment In li.InvoicePayments
                        pmt.Adjustments = WC_DataModelBridge.ConvertListTo(Of TeltaTia.WC_Adjustment)(admgr.GetAdjustmentsForInvoicePayment(pmt.PaymentID))
                    Next
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Counts rows with Posted = 1 for the number, so an invoice number with no row reports False,
    ''' and Update and Delete validation let such numbers through. It runs inside the caller's
    ''' transaction when one is supplied.
    ''' </summary>
    Public Shared Function InvoiceIsPosted(ByVal InvoiceNum As Integer, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing) As Boolean
        Dim blnInvoiceIsPosted As Boolean = False
        Dim datCurrent As WC_Data
        If TransactionConnection IsNot Nothing Then
            datCurrent = New WC_Data(TransactionConnection.ConnectionString)
        Else
            datCurrent = New WC_Data("")
        End If

        Try
            Dim strSQL As String = "Select Count(*) From Invoice Where Posted = 1 AND InvoiceNum = " & InvoiceNum.ToString
            Dim intCount As Integer = CType(datCurrent.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.NumberType, TransactionConnection, TransactionObject), Integer)
            If intCount > 0 Then
                blnInvoiceIsPosted = True
            End If
        Catch ex As Exception
            Throw ex
        Finally
            datCurrent.Dispose()
        End Try

        Return blnInvoiceIsPosted
    End Function

    Public Shared Function GetInvoiceProfileID(ByVal InvoiceNum As Integer, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing) As Integer
        Dim intProfileID As Integer = 0
        Dim datCurrent As New WC_Data("")

        Try
            Dim strSQL As String = "Select ProfileID From Invoice Where InvoiceNum = " & InvoiceNum.ToString
            ' The caller's connection and transaction, when given, are passed to the scalar call.
            intProfileID = CType(datCurrent.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.NumberType, TransactionConnection, TransactionObject), Integer)
        Catch ex As Exception
            Throw ex
        Finally
            datCurrent.Dispose()
        End Try

        Return intProfileID
    End Function

    Public Shared Function GetBatchedInvoiceNumbersByBilling(ByVal objBilling As WC_Billing, ByVal includeManual As Boolean, ByVal minDate As DateTime, ByVal maxDate As DateTime, Optional ByRef TransactionConnection As System.Data.SqlClient.SqlConnection = Nothing, Optional ByRef TransactionObject As System.Data.SqlClient.SqlTransaction = Nothing) As List(Of Integer)
        Dim datCurrent As New WC_Data("")
        Dim intInvoiceNumbers As New List(Of Integer)

        Try
            ' Collects invoice numbers for a billing's profile and revenue item where the
            ' invoice's creation or posting batch text is non-empty. Its DateDue must fall within
            ' minDate and maxDate inclusive, both sent as MM/dd/yyyy text.
            Dim strSQL As String = "Select InvoiceLineItem.InvoiceNum From InvoiceLineItem Inner Join Invoice On InvoiceLineItem.InvoiceNum = Invoice.InvoiceNum Where ProfileID = " & WC_Data.GetStringSQLValue(objBilling.ProfileID.ToString) & "And InvoiceLineItem.ItemNum = " & WC_Data.GetStringSQLValue(objBilling.ItemNum) & " and (Invoice.Batch_Creation <> '' or Invoice.Batch_Posting <> '')"
            strSQL &= " and (Invoice.DateDue >= " & WC_Data.GetStringSQLValue(minDate.ToString("MM/dd/yyyy")) & " and Invoice.DateDue <= " & WC_Data.GetStringSQLValue(maxDate.ToString("MM/dd/yyyy")) & ")"

            ' With includeManual False, only line items carrying this billing's BillingID count;
            ' with True, any line item for the item number does.
            If Not includeManual Then
                strSQL &= " And InvoiceLineItem.BillingID = " & WC_Data.GetStringSQLValue(objBilling.BillingID)
            End If

            datCurrent.OpenDataReader(strSQL, CommandType.Text, Nothing)
            Do While datCurrent.DataReader.Read
                ' One number is added per matching line item, so an invoice with two matching
                ' lines appears twice; NULL values are skipped.
                If Not datCurrent.DataReader.IsDBNull(0) Then
                    intInvoiceNumbers.Add(datCurrent.DataReader.GetInt32(0))
                End If
            Loop

        Catch ex As Exception
            Throw ex
        Finally
            datCurrent.Dispose()
        End Try

        Return intInvoiceNumbers
    End Function

    Public Shared Function GetInvoiceNumberFromPaymentID(ByVal PaymentID As Integer, Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing) As Integer
        Dim intInvoiceNum As Integer = 0
        Dim datCurrent As New WC_Data("")

        Try
            Dim strSQL As String = "Select top 1 InvoiceLineItem.InvoiceNum From Invoicelineitem Inner Join InvoicePayments On InvoicePayments.InvoiceLineItemID = Invoicelineitem.LineitemID Where InvoicePayments = " & PaymentID.ToString
            intInvoiceNum = CType(datCurrent.ExecuteScalarCommand(strSQL, WC_Data.ExpectedType.NumberType, TransactionConnection, TransactionObject), Integer)
        Catch ex As Exception
            Throw ex
        Finally
            datCurrent.Dispose()
        End Try

        Return intInvoiceNum
    End Function

    Public Shared Function GetNewInvoiceFromProfileID(ByVal ProfileID As Integer) As WC_Invoice

        ' Builds an unsaved invoice prefilled from the profile, and rejects a ProfileID of 0 or
        ' less before any lookup.
        If ProfileID <= 0 Then
            Throw (New Exception("ProfileID is not valid for Invoice."))
        End If

        Dim prof = WC_ProfileManager.GetProfile(ProfileID, "")

        Dim newInvoice As New WC_Invoice()
        newInvoice.ProfileID = ProfileID
        ' The profile's report name and address are copied into both the bill-to and the ship-to
        ' fields.
        newInvoice.BillToName = prof.ReportName
        newInvoice.BillToAddress1 = prof.Address1
        newInvoice.BillToAddress2 = prof.Address2
        newInvoice.BillToCity = prof.City
        newInvoice.BillToState = prof.State
        newInvoice.BillToZip = prof.Zip
        newInvoice.BillToZipExt = prof.ZipExt
        newInvoice.ShipToName = prof.ReportName
        newInvoice.ShipToAddress1 = prof.Address1
        newInvoice.ShipToAddress2 = prof.Address2
        newInvoice.ShipToCity = prof.City
        newInvoice.ShipToState = prof.State
        newInvoice.ShipToZip = prof.Zip
        newInvoice.ShipToZipExt = prof.ZipExt
        ' Attention and CommunicateWithProfileID come from the profile's MC_ fields. Nothing is
        ' written to the database; the caller persists the invoice through Insert or Save.
        newInvoice.Attention = prof.MC_ReportName
        newInvoice.CommunicateWithProfileID = prof.MC_ProfileID

        Return newInvoice
    End Function

#End Region

#Region "Member variables"
    ''' <summary>
    ''' Created on first use by MapDataReader and kept for the life of this manager.
    ''' </summary>
    Private mobj_InvoiceLineItemManager As WC_InvoiceLineItemManager = Nothing
    ''' <summary>
    ''' Set only by the constructors; stays 0 when the first constructor's lookup fails.
    ''' </summary>
    Private mint_AnonymousProfileID As Integer = 0
    Private mbol_SkipValidation As Boolean = False
    Private mbol_IsOfflineProcess As Boolean
#End Region

End Class
