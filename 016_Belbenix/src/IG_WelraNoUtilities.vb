' Finds this installation's client profile in the WELRANO database and reads from it
' unpaid-invoice notifications, a pay link and news items to show in the application. The
' constructor resolves the WELRANO connection string from the key in mstr_WelraNoLicenseKey. It
' then takes the profile ID from WC_Corp_ProfileID or, when that is 0, from a ProfileCustomFields
' lookup on this installation's license key. The invoice queries and the pay link use that ID.
' GetClientInvoiceMessages sets the two Require flags as it reads rows, so those properties are
' meaningful only after calling it. Most methods discard errors and return an empty or False
' result.
Imports System.Data.SqlClient
Imports System.Web
Public Class IG_WelraNoUtilities
    ''' <summary>
    ''' Stays empty if the constructor's lookup fails, because the constructor discards exceptions.
    ''' </summary>
    Private mstr_WELRANOConnectionString As String = ""
    Private mstr_LicenseKey As String = ""
    ''' <summary>
    ''' Remains 0 when neither the setting nor the lookup yields an ID. The invoice queries then
    ''' filter on ProfileID = 0.
    ''' </summary>
    Private mint_ClientWelraNoProfileID As Integer = 0
    ''' <summary>
    ''' Used both to find the WELRANO connection string and, encrypted, as the LK parameter of the
    ''' pay link.
    ''' </summary>
    Private mstr_WelraNoLicenseKey As String = "CORP_LICENSE_KEY_PLACEHOLDER"
    ''' <summary>
    ''' Both Require flags start False and are set to True only by GetClientInvoiceMessages, which
    ''' never clears them, so a later call keeps earlier True values unless a setter resets them.
    ''' </summary>
    Private mbol_ClientInvoiceMessagesRequirePayLink As Boolean = False
    Private mbol_ClientInvoiceMessagesRequireDisableAccess As Boolean = False

    Public Sub New()
        ' Any failure below is discarded, leaving the fields at whatever they reached, so callers
        ' get an object whose connection string may be empty and whose profile ID may be 0.
        Try
            'set culture for backend processing
            Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
            mstr_LicenseKey = BelreNo.WC_ApplicationManager.ApplicationInstance.LicKey
            Dim _WC_WelraNoUtilities As BelreNo.WC_WelraNoUtilities = New BelreNo.WC_WelraNoUtilities
            Dim _WC_AppManager_CustomerManager As BelreNo.WC_AppManager_CustomerManager = New BelreNo.WC_AppManager_CustomerManager
            ' The connection string is found from the vendor's own key in mstr_WelraNoLicenseKey,
            ' not this installation's LicKey.
            mstr_WELRANOConnectionString = _WC_AppManager_CustomerManager.GetCustomerConnectionString(_WC_WelraNoUtilities.GetCustomerIDFromLicenseKey(mstr_WelraNoLicenseKey), False)
            'optimize for performance of webservice calls:
            mint_ClientWelraNoProfileID = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Corp_ProfileID
            ' The lookup takes the ProfileCustomFields row with CustomFieldID 31 whose value
            ' matches LicKey from character 11 on, the stored side trimmed. For example, stored
            ' 'XXXXXXXXXXABC' matches LicKey 'YYYYYYYYYYABC', since only 'ABC' is compared. Single
            ' quotes in the key are doubled to keep the SQL literal intact.
            If mint_ClientWelraNoProfileID = 0 Then
                Dim data As IG_Data = New IG_Data(mstr_WELRANOConnectionString)
                Dim SQL As String = "Select Top 1 ProfileID From ProfileCustomFields Where CustomFieldID = 31 AND ltrim(rtrim(substring(cast(FieldValue as nvarchar(100)), 11, 100) )) = '" & Replace(Mid(mstr_LicenseKey, 11), "'", "''") & "'"
                mint_ClientWelraNoProfileID = data.ExecuteScalarCommand(SQL, IG_Data.ExpectedType.NumberType, Nothing, Nothing)
                data.Dispose()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Setting this changes which profile later invoice queries and the pay link use.
    ''' </summary>
    Public Property GetClientWelraNoProfileID() As Integer

        Get
            Return mint_ClientWelraNoProfileID
        End Get
        Set(ByVal value As Integer)
            mint_ClientWelraNoProfileID = value
        End Set

    End Property

    Public ReadOnly Property WELRANOConnectionString() As String
        Get
            Return mstr_WELRANOConnectionString
        End Get
    End Property

    ''' <summary>
    ''' Counts the profile's line items that sit on invoices with ShowMessage = 1 and a non-blank
    ''' NotificationMessage and still owe more than zero after rounding to two decimals. The amount
    ''' owed is Amount plus line adjustments minus payments and the adjustments tied to those
    ''' payments, e.g. 100 + (-10) - (60 + 5) = 25, so the line counts.
    ''' </summary>
    Public Function ClientHasInvoiceMessages() As Boolean
        Dim HasInvoiceMessagesFlag As Boolean = False
        Try
            Dim data As IG_Data = New IG_Data(mstr_WELRANOConnectionString)
            Dim SQL As String = "Select Count(*) From Invoice Inner Join InvoiceLineItem ON Invoice.InvoiceNum = InvoiceLineItem.InvoiceNum " &
                "Inner Join Profile On Invoice.ProfileID = Profile.ProfileID " &
                "Left Outer Join RevenueItems ON InvoiceLineItem.itemNum = RevenueItems.ItemNum " &
                "Where Profile.ProfileID = " & mint_ClientWelraNoProfileID.ToString() & " AND Invoice.ShowMessage = 1 AND LTRIM(RTRIM(NotificationMessage)) <> '' " &
                "AND ROUND((InvoiceLineItem.Amount + ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments Where InvoiceLineItem.LineItemID = Adjustments.InvoiceLineItemID), 0)) " &
                "- (ISNULL((Select Sum(InvoicePayments.Amount) From InvoicePayments Where InvoiceLineitem.LineItemID = InvoicePayments.InvoiceLineItemID), 0) " &
                "+ ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments Inner Join InvoicePayments ON Adjustments.PaymentID = InvoicePayments.PaymentID " &
                "Where InvoiceLineItem.LineItemID = InvoicePayments.InvoiceLineitemID and Adjustments.PaymentID > 0), 0)), 2) > 0 "
            Dim Value As Integer = 0
            Value = data.ExecuteScalarCommand(SQL, IG_Data.ExpectedType.NumberType, Nothing, Nothing)
            data.Dispose()
            If Value > 0 Then
                HasInvoiceMessagesFlag = True
            End If
        Catch ex As Exception
            ' On any error the identical query runs once more on the same connection string, and a
            ' second error leaves the result False.
            Try
                Dim data As IG_Data = New IG_Data(mstr_WELRANOConnectionString)
                Dim SQL As String = "Select Count(*) From Invoice Inner Join InvoiceLineItem ON Invoice.InvoiceNum = InvoiceLineItem.InvoiceNum " &
                "Inner Join Profile On Invoice.ProfileID = Profile.ProfileID " &
                "Left Outer Join RevenueItems ON InvoiceLineItem.itemNum = RevenueItems.ItemNum " &
                "Where Profile.ProfileID = " & mint_ClientWelraNoProfileID.ToString() & " AND Invoice.ShowMessage = 1 AND LTRIM(RTRIM(NotificationMessage)) <> '' " &
                "AND ROUND((InvoiceLineItem.Amount + ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments Where InvoiceLineItem.LineItemID = Adjustments.InvoiceLineItemID), 0)) " &
                "- (ISNULL((Select Sum(InvoicePayments.Amount) From InvoicePayments Where InvoiceLineitem.LineItemID = InvoicePayments.InvoiceLineItemID), 0) " &
                "+ ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments Inner Join InvoicePayments ON Adjustments.PaymentID = InvoicePayments.PaymentID " &
                "Where InvoiceLineItem.LineItemID = InvoicePayments.InvoiceLineitemID and Adjustments.PaymentID > 0), 0)), 2) > 0 "
                Dim Value As Integer = 0
                Value = data.ExecuteScalarCommand(SQL, IG_Data.ExpectedType.NumberType, Nothing, Nothing)
                data.Dispose()
                If Value > 0 Then
                    HasInvoiceMessagesFlag = True
                End If
            Catch exError As Exception

            End Try

        End Try
        Return HasInvoiceMessagesFlag
    End Function

    Public Property ClientInvoiceMessagesRequirePayLink() As Boolean
        Get
            Return mbol_ClientInvoiceMessagesRequirePayLink
        End Get
        Set(ByVal value As Boolean)
            mbol_ClientInvoiceMessagesRequirePayLink = value
        End Set
    End Property

    Public Property ClientInvoiceMessagesRequireDisableAccess() As Boolean
        Get
            Return mbol_ClientInvoiceMessagesRequireDisableAccess
        End Get
        Set(ByVal value As Boolean)
            mbol_ClientInvoiceMessagesRequireDisableAccess = value
        End Set
    End Property

    ''' <summary>
    ''' Applies the same filter as ClientHasInvoiceMessages but returns the distinct message texts
    ''' joined by two CRLFs, so 'A' and 'B' give 'A', a blank line, 'B'. Rows are distinct by
    ''' message plus ShowPayLink and DisableAccess, so one text can appear twice if those flags
    ''' differ. On an error, the text gathered so far is returned.
    ''' </summary>
    Public Function GetClientInvoiceMessages() As String
        Dim InvoiceMessages As String = ""
        Try
            Dim data As IG_Data = New IG_Data(mstr_WELRANOConnectionString)
            Dim SQL As String = "Select Distinct Invoice.NotificationMessage, Invoice.ShowPayLink, Invoice.DisableAccess From Invoice Inner Join InvoiceLineItem ON Invoice.InvoiceNum = InvoiceLineItem.InvoiceNum " &
                "Inner Join Profile On Invoice.ProfileID = Profile.ProfileID " &
                "Left Outer Join RevenueItems ON InvoiceLineItem.itemNum = RevenueItems.ItemNum " &
                "Where Profile.ProfileID = " & mint_ClientWelraNoProfileID.ToString() & " AND Invoice.ShowMessage = 1 AND LTRIM(RTRIM(NotificationMessage)) <> '' " &
                "AND ROUND((InvoiceLineItem.Amount + ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments Where InvoiceLineItem.LineItemID = Adjustments.InvoiceLineItemID), 0)) " &
                "- (ISNULL((Select Sum(InvoicePayments.Amount) From InvoicePayments Where InvoiceLineitem.LineItemID = InvoicePayments.InvoiceLineItemID), 0) " &
                "+ ISNULL((Select Sum(Adjustments.AdjustmentAmount) From Adjustments Inner Join InvoicePayments ON Adjustments.PaymentID = InvoicePayments.PaymentID " &
                "Where InvoiceLineItem.LineItemID = InvoicePayments.InvoiceLineitemID and Adjustments.PaymentID > 0), 0)), 2) > 0 "
            Dim bolPayLinkRequired As Boolean = False
            data.OpenDataReader(SQL)
            Do While data.DataReader.Read()
                ' A flag becomes True if any returned row has it set.
                If data.DataReader.GetBoolean(1) Then
                    mbol_ClientInvoiceMessagesRequirePayLink = True
                End If
                If data.DataReader.GetBoolean(2) Then
                    mbol_ClientInvoiceMessagesRequireDisableAccess = True
                End If
                If InvoiceMessages.Trim = "" Then
                    InvoiceMessages = data.DataReader.GetString(0)
                Else
                    InvoiceMessages = InvoiceMessages & vbCrLf & vbCrLf & data.DataReader.GetString(0)
                End If
            Loop
            data.CloseDataReader()
            data.Dispose()
        Catch ex As Exception

        End Try
        Return InvoiceMessages
    End Function

    ''' <summary>
    ''' Puts the encrypted WELRANO key and the encrypted profile ID into the LK and ProfileID query
    ''' parameters of a fixed bill-pay page. A profile ID of 0 still yields a link. Returns '' if
    ''' encryption throws.
    ''' </summary>
    Public Function GetClientPayLinkURL() As String
        Dim PayLinkURL As String = ""
        Try
            Dim _IG_Encryption As Belbenix.IG_Encryption = New Belbenix.IG_Encryption
            Dim EncryptedLicenseKey As String = _IG_Encryption.Encrypt(mstr_WelraNoLicenseKey)
            Dim EncryptedProfileID As String = _IG_Encryption.Encrypt(mint_ClientWelraNoProfileID.ToString())
            PayLinkURL = "https://billpay.example/WC_eCommerce/OnlineBillPay/OnlineBillPay.aspx?LK=" & EncryptedLicenseKey & "&ProfileID=" & EncryptedProfileID
        Catch ex As Exception

        End Try
        Return PayLinkURL
    End Function

    ''' <summary>
    ''' Counts WebContent rows that are not internal and have ContentTypeID 13 or 50 on the standard
    ''' version, 13 or 51 otherwise. Each row must either never expire or have StartDate before
    ''' tomorrow and DateExpires on or after it. When the Settings row requires approval, Approved
    ''' must also be 1. Returns False on any error.
    ''' </summary>
    Public Function HasBelbenixNewsItemsToDisplay(Optional ByVal OverrideDoNoShowSettingFlag As Boolean = False) As Boolean
        Dim HasBelbenixNewsItemsToDisplayFlag As Boolean = False
        Try
            Dim data As IG_Data = New IG_Data(mstr_WELRANOConnectionString)
            ' Tomorrow at midnight is turned into text by concatenation under the current culture,
            ' which the constructor set to en-US, and then wrapped in quotes as a SQL literal.
            Dim DateString As String = "'" & DateAdd(DateInterval.Day, 1, DateTime.Today) & "'"
            Dim SQL As String = ""
            Dim NotInIDList As String = ""
            Dim ContentTypeID As String = ""
            ' Unless the override is set, IDs in Belbenix_NewsContentIDs are excluded. Every
            ' character other than digits and commas is stripped first, so ' 4, 7' becomes '4,7'.
            If Not OverrideDoNoShowSettingFlag Then
                If BelreNo.WC_ApplicationManager.ApplicationInstance.Belbenix_NewsContentIDs.Trim <> "" Then
                    NotInIDList = " AND ContentID Not In (" & System.Text.RegularExpressions.Regex.Replace(BelreNo.WC_ApplicationManager.ApplicationInstance.Belbenix_NewsContentIDs, "[^0-9,]", "") & ")"
                End If
            End If
            Dim _IG_Version As IG_Version = New IG_Version
            If IG_Version.IsStandardVersion Then
                ContentTypeID = " ContentTypeID in (13, 50) "
            Else
                ContentTypeID = " ContentTypeID in (13, 51) "
            End If
            SQL = "Select Count(*) From WebContent Where " & ContentTypeID & NotInIDList & " AND Internal = 0 AND ((Expires = 0) OR (Expires = 1 And StartDate < " & DateString & " And DateExpires >= " & DateString & ")) AND (((ISNULL((Select TOP 1 WebContent_RequireApproval From Settings), 0) = 0) or (ISNULL((Select TOP 1 WebContent_RequireApproval From Settings), 0) = 1 and Approved = 1) )) "

            If CInt(data.ExecuteScalarCommand(SQL, IG_Data.ExpectedType.NumberType, Nothing, Nothing)) > 0 Then
                HasBelbenixNewsItemsToDisplayFlag = True
            End If
            data.Dispose()
        Catch ex As Exception

        End Try
        Return HasBelbenixNewsItemsToDisplayFlag
    End Function

    ''' <summary>
    ''' Uses the same filter and date rules as HasBelbenixNewsItemsToDisplay, newest ContentDate
    ''' first. On an error the table is returned as filled so far, possibly empty.
    ''' </summary>
    Public Function GetBelbenixNewsItemsToDisplay(Optional ByVal OverrideDoNoShowSettingFlag As Boolean = False) As DataTable
        Dim dt As New DataTable
        Try
            Dim data As IG_Data = New IG_Data(mstr_WELRANOConnectionString)
            Dim DateString As String = "'" & DateAdd(DateInterval.Day, 1, DateTime.Today) & "'"
            Dim SQL As String = ""
            Dim NotInIDList As String = ""
            Dim ContentTypeID As String = ""
            If Not OverrideDoNoShowSettingFlag Then
                If BelreNo.WC_ApplicationManager.ApplicationInstance.Belbenix_NewsContentIDs.Trim <> "" Then
                    NotInIDList = " AND ContentID Not In (" & System.Text.RegularExpressions.Regex.Replace(BelreNo.WC_ApplicationManager.ApplicationInstance.Belbenix_NewsContentIDs, "[^0-9,]", "") & ")"
                End If
            End If
            Dim _IG_Version As IG_Version = New IG_Version
            If IG_Version.IsStandardVersion Then
                ContentTypeID = " ContentTypeID in (13, 50) "
            Else
                ContentTypeID = " ContentTypeID in (13, 51) "
            End If
            ' Besides the content columns, two correlated lookups add ContentType and
            ' ContentTypeDescr from WebContentType, each '' when no type row matches.
            SQL = "Select ContentID, ContentTitle, ContentFormat, ContentDescr, ContentDate, HTML, FileType, RestrictForMembersOnly, " &
                "RestrictForAffiliations, RestrictedMessage,ShowRestrictedAsTeaser, PageTitle, StartDate, " &
                "ISNULL((Select top 1 ContentType From WebContentType Where WebContentType.ContentTypeID = WebContent.ContentTypeID), '') as ContentType, " &
                "ISNULL((Select top 1 Descr From WebContentType Where WebContentType.ContentTypeID = WebContent.ContentTypeID), '') as ContentTypeDescr " &
                "From WebContent Where " & ContentTypeID & NotInIDList & " AND Internal = 0 AND ((Expires = 0) OR (Expires = 1 And StartDate < " &
                DateString & " And DateExpires >= " & DateString & ")) AND (((ISNULL((Select TOP 1 WebContent_RequireApproval From Settings), 0) = 0) or (ISNULL((Select TOP 1 WebContent_RequireApproval From Settings), 0) = 1 and Approved = 1) ))  Order By ContentDate DESC"
            data.GetDataAdapter(SQL, Nothing, Nothing, CommandType.Text, Nothing).Fill(dt)
            data.Dispose()
        Catch ex As Exception

        End Try
        Return dt
    End Function

    ''' <summary>
    ''' Errors propagate here, unlike in the other methods. The lookup is done by
    ''' WC_WelraNoUtilities for the given profile ID and does not use the profile this instance
    ''' resolved.
    ''' </summary>
    Public Function GetClientConnectionString(ByVal WCCorpProfileID As Integer) As String
        Dim WCCorpClientConnectionString As String = ""
        Try
            Dim _WC_WelraNoUtilities As BelreNo.WC_WelraNoUtilities = New BelreNo.WC_WelraNoUtilities
            WCCorpClientConnectionString = _WC_WelraNoUtilities.GetClientConnectionString(WCCorpProfileID)
        Catch ex As Exception
            Throw ex
        End Try
        Return WCCorpClientConnectionString
    End Function
End Class
