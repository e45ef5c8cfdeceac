' Writes the contact records for a credit card refund, reading them from a source chosen by the
' form's current refund mode. InsertContactInfo reads either one grid row or, in WebInput mode,
' every WebInput row for one response. From that data it fills up to two IG_CCContactInfo objects:
' one for the person's own return address (IsCCAddress 0) and one for the cardholder (IsCCAddress
' 1). Each is saved through InsertCC_ContactInfo with the connection and transaction the caller
' passes in, so the inserts can join the caller's transaction. mobj_CreditCardRefundMode must be
' set before the call, since it alone picks the branch.
Imports System.Data.SqlClient
Imports Telerik.Windows.Controls.Input

Partial Public Class frmCreditCardRefunds
    Inherits WC_WindowsForm
#Region "Enumerated Variables"
    ''' <summary>
    ''' Names the source of a refund and so decides which columns or table InsertContactInfo reads.
    ''' EventSignUps and EventSignUpsHT share one branch, and OnlinePayments writes no contact rows.
    ''' </summary>
    Public Enum CreditCardRefundModeEnum
        CCPayments
        EventSignUps
        EventSignUpsHT
        OnlinePayments
        WebInput
    End Enum
#End Region

#Region "Private Variables"
#End Region
    ''' <summary>
    ''' row is read only in the grid-based modes, and WebInputResponseID is used only in WebInput
    ''' mode. The connection and transaction are passed unchanged to every insert.
    ''' </summary>
    Public Function InsertContactInfo(row As Xceed.Grid.DataRow, ByVal intCCTransactionID As Integer, Optional ByVal WebInputResponseID As Integer = 0, Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing) As Boolean
        Try

            ' Holds the person's own return address. It is inserted only when a name, or for web
            ' input an organization, is present.
            Dim obj_UserContactInfo As New IG_CCContactInfo

            ' Holds the cardholder's billing details. It is inserted in every branch except
            ' OnlinePayments.
            Dim obj_CCContactInfo As New IG_CCContactInfo

            ' A mode with no Case, or OnlinePayments, leaves both objects unused and inserts
            ' nothing.
            Select Case mobj_CreditCardRefundMode
                Case CreditCardRefundModeEnum.EventSignUps, CreditCardRefundModeEnum.EventSignUpsHT
                    'There is an option to not provide the name on privacy option for almuni weekend and it is kind of tricky
                    'to set an exception for that.  So currently the name does not come back and we will just have to rely
                    'on name on card for the refund receipt and record what we sent.  
                    If row.Cells.Item("FName").Value.ToString <> "" Or row.Cells.Item("LName").Value.ToString <> "" Then


                        ' Either part may be blank: FName "" and LName "Y" give the name " Y",
                        ' with a leading space.
                        obj_UserContactInfo.Name = row.Cells.Item("FName").Value.ToString & " " & row.Cells.Item("LName").Value.ToString
                        obj_UserContactInfo.Address1 = row.Cells.Item("Address1").Value.ToString
                        obj_UserContactInfo.Address2 = row.Cells.Item("Address2").Value.ToString
                        obj_UserContactInfo.City = row.Cells.Item("City").Value.ToString
                        obj_UserContactInfo.State = row.Cells.Item("State").Value.ToString
                        obj_UserContactInfo.Zip = row.Cells.Item("Zip").Value.ToString
                        obj_UserContactInfo.ZipExt = row.Cells.Item("ZipExt").Value.ToString
                        ' IsCCAddress 0 marks this as the return address, kept apart from the
                        ' cardholder row written below.
                        obj_UserContactInfo.IsCCAddress = 0

                        obj_UserContactInfo.CCTransactionID = intCCTransactionID
                        obj_UserContactInfo.IsRefund = 1
                        obj_UserContactInfo.InsertCC_ContactInfo(TransactionConnection, TransactionObject)
                    End If

                    ' The cardholder row is written even when the user row was skipped, so each
                    ' event refund keeps the name on card for the receipt.
                    obj_CCContactInfo.Name = row.Cells.Item("CC_NameOnCard").Value.ToString
                    obj_CCContactInfo.Address1 = row.Cells.Item("CC_BillingAddress").Value.ToString
                    obj_CCContactInfo.City = row.Cells.Item("CC_City").Value.ToString
                    obj_CCContactInfo.State = row.Cells.Item("CC_State").Value.ToString
                    obj_CCContactInfo.Zip = row.Cells.Item("CC_Zip").Value.ToString
                    obj_CCContactInfo.Phone = row.Cells.Item("Phone").Value.ToString
                    obj_CCContactInfo.Ext = row.Cells.Item("Ext").Value.ToString
                    obj_CCContactInfo.Email = row.Cells.Item("Email").Value.ToString
                    obj_CCContactInfo.IsCCAddress = 1
                    ' Both rows carry the same CCTransactionID, which ties them to one refund
                    ' transaction.
                    obj_CCContactInfo.CCTransactionID = intCCTransactionID
                    obj_CCContactInfo.InsertCC_ContactInfo(TransactionConnection, TransactionObject)
                Case CreditCardRefundModeEnum.CCPayments
                    ' Card payments carry only one address, saved as the cardholder row. No
                    ' separate user row is written in this mode.
                    obj_CCContactInfo.Name = row.Cells.Item("NameOnCard").Value.ToString
                    obj_CCContactInfo.Address1 = row.Cells.Item("Address1").Value.ToString
                    obj_CCContactInfo.Address2 = row.Cells.Item("Address2").Value.ToString
                    obj_CCContactInfo.City = row.Cells.Item("City").Value.ToString
                    obj_CCContactInfo.State = row.Cells.Item("State").Value.ToString
                    obj_CCContactInfo.Zip = row.Cells.Item("Zip").Value.ToString
                    obj_CCContactInfo.ZipExt = row.Cells.Item("ZipExt").Value.ToString
                    obj_CCContactInfo.Country = row.Cells.Item("Country").Value.ToString
                    obj_CCContactInfo.Phone = row.Cells.Item("PhoneNum").Value.ToString
                    obj_CCContactInfo.IsCCAddress = 1
                    obj_CCContactInfo.CCTransactionID = intCCTransactionID
                    obj_UserContactInfo.IsRefund = 1
                    obj_CCContactInfo.InsertCC_ContactInfo(TransactionConnection, TransactionObject)
                ' Empty case: online payments insert no contact rows here.
                Case CreditCardRefundModeEnum.OnlinePayments
                Case CreditCardRefundModeEnum.WebInput
                    Dim dt_WebInput As New DataTable
                    Dim IG_Data As New IG_Data("")
                    ' Loads every profile answer for the response as rows of ProfileFieldName and
                    ' Response. The ID is an Integer, so its text is digits only.
                    IG_Data.GetDataAdapter("Select * From WebInput Where ResponseID = " & WebInputResponseID.ToString, Nothing, Nothing, CommandType.Text, Nothing).Fill(dt_WebInput)
                    IG_Data.Dispose()
                    Dim IG_WebInput As New IG_WebInput
                    Dim strName1Address1 As String = ""
                    Dim strName1Address2 As String = ""
                    Dim strName1City As String = ""
                    Dim strName1State As String = ""
                    Dim strName1ZIP As String = ""
                    Dim strName1ZIPExt As String = ""
                    Dim strName1Organization As String = ""
                    Dim strName1FirstName As String = ""
                    Dim strName1LastName As String = ""
                    Dim strName1PhoneWork As String = ""
                    Dim strName1PhoneHome As String = ""
                    Dim strName1Email As String = ""
                    Dim strCCCardholderAddress1 As String = ""
                    Dim strCCCardholderAddress2 As String = ""
                    Dim strCCCardholderCity As String = ""
                    Dim strCCCardholderState As String = ""
                    Dim strCCCardholderZIP As String = ""
                    Dim strCCCardholderZIPExt As String = ""
                    Dim strCCName As String = ""


                    ' The cardholder fields come from IG_WebInput helpers over the same table. The
                    ' return address, phone and email are picked out by the loop below.
                    strCCCardholderAddress1 = IG_WebInput.GetResponseCreditCardAddress1(dt_WebInput)
                    strCCCardholderAddress2 = IG_WebInput.GetResponseCreditCardAddress2(dt_WebInput)
                    strCCCardholderCity = IG_WebInput.GetResponseCreditCardCity(dt_WebInput)
                    strCCCardholderState = IG_WebInput.GetResponseCreditCardState(dt_WebInput)
                    strCCCardholderZIP = IG_WebInput.GetResponseCreditCardZip(dt_WebInput)
                    strCCCardholderZIPExt = IG_WebInput.GetResponseCreditCardZipExt(dt_WebInput)
                    strCCName = IG_WebInput.GetResponseCreditCardName(dt_WebInput)

                    For Each oDataRow As DataRow In dt_WebInput.Rows
                        ' Field names are matched after Trim and ToUpper, so " firstname " matches
                        ' FIRSTNAME.
                        Select Case oDataRow("ProfileFieldName").ToString.Trim.ToUpper()
                            Case "ORGNAME"
                                ' Each target keeps the first nonblank answer, because a blank
                                ' answer leaves it empty and a later row can still fill it. Left
                                ' cuts the answer to the column limit, so a 180-character answer
                                ' keeps its first 150 characters.
                                If strName1Organization.Trim = String.Empty Then strName1Organization = Strings.Left(oDataRow("Response").ToString.Trim, 150)
                            Case "REPORTNAME"
                                ' REPORTNAME fills the same organization variable, so the first of
                                ' ORGNAME or REPORTNAME that has text wins.
                                If strName1Organization.Trim = String.Empty Then strName1Organization = Strings.Left(oDataRow("Response").ToString.Trim, 150)
                            Case "FIRSTNAME"
                                If strName1FirstName.Trim = String.Empty Then strName1FirstName = Strings.Left(oDataRow("Response").ToString.Trim, 100)
                            Case "LASTNAME"
                                If strName1LastName.Trim = String.Empty Then strName1LastName = Strings.Left(oDataRow("Response").ToString.Trim, 100)
                            Case "ADDRESS1"
                                If strName1Address1.Trim = String.Empty Then strName1Address1 = Strings.Left(oDataRow("Response").ToString.Trim, 150)
                            Case "ADDRESS2"
                                If strName1Address2.Trim = String.Empty Then strName1Address2 = Strings.Left(oDataRow("Response").ToString.Trim, 150)
                            Case "CITY"
                                If strName1City.Trim = String.Empty Then strName1City = Strings.Left(oDataRow("Response").ToString.Trim, 100)
                            Case "STATE"
                                If strName1State.Trim = String.Empty Then strName1State = Strings.Left(oDataRow("Response").ToString.Trim, 50)
                            Case "ZIP"
                                If strName1ZIP.Trim = String.Empty Then strName1ZIP = Strings.Left(oDataRow("Response").ToString.Trim, 50)
                            Case "ZIPEXT"
                                If strName1ZIPExt.Trim = String.Empty Then strName1ZIPExt = Strings.Left(oDataRow("Response").ToString.Trim, 10)
                            Case "WORKPHONE"
                                If strName1PhoneWork.Trim = String.Empty Then strName1PhoneWork = Strings.Left(oDataRow("Response").ToString.Trim, 50)
                            Case "HOMEPHONE"
                                If strName1PhoneHome.Trim = String.Empty Then strName1PhoneHome = Strings.Left(oDataRow("Response").ToString.Trim, 50)
                            Case "EMAIL"
                                If strName1Email.Trim = String.Empty Then strName1Email = Strings.Left(oDataRow("Response").ToString.Trim, 150)
                        End Select
                    Next

                    'If the web input has return addresses, insert them into the CC_ContactInfo record.
                    If strName1Organization <> "" Or strName1FirstName <> "" Or strName1LastName <> "" Then

                        ' A personal name is preferred. The organization is used only when both
                        ' name parts are blank, for example first "", last "" and organization "Z"
                        ' gives the name "Z".
                        If strName1FirstName <> "" Or strName1LastName <> "" Then
                            obj_UserContactInfo.Name = strName1FirstName & " " & strName1LastName
                        Else
                            obj_UserContactInfo.Name = strName1Organization
                        End If
                        obj_UserContactInfo.Address1 = strName1Address1
                        obj_UserContactInfo.Address2 = strName1Address2
                        obj_UserContactInfo.City = strName1City
                        obj_UserContactInfo.State = strName1State
                        obj_UserContactInfo.Zip = strName1ZIP
                        obj_UserContactInfo.ZipExt = strName1ZIPExt
                        obj_UserContactInfo.IsCCAddress = 0

                        obj_UserContactInfo.CCTransactionID = intCCTransactionID
                        obj_UserContactInfo.InsertCC_ContactInfo(TransactionConnection, TransactionObject)
                    End If

                    ' The cardholder row is inserted even if every one of these values is blank.
                    obj_CCContactInfo.Name = strCCName
                    obj_CCContactInfo.Address1 = strCCCardholderAddress1
                    obj_CCContactInfo.Address2 = strCCCardholderAddress2
                    obj_CCContactInfo.City = strCCCardholderCity
                    obj_CCContactInfo.State = strCCCardholderState
                    obj_CCContactInfo.Zip = strCCCardholderZIP
                    obj_CCContactInfo.ZipExt = strCCCardholderZIPExt

                    ' Home phone wins over work phone. With neither, Phone is set to an empty
                    ' string.
                    If strName1PhoneHome <> "" Then obj_CCContactInfo.Phone = strName1PhoneHome Else obj_CCContactInfo.Phone = strName1PhoneWork
                    obj_CCContactInfo.Email = strName1Email
                    obj_CCContactInfo.IsCCAddress = 1
                    obj_CCContactInfo.CCTransactionID = intCCTransactionID
                    obj_CCContactInfo.InsertCC_ContactInfo(TransactionConnection, TransactionObject)

            End Select
        Catch ObjException As Exception
            ' Any exception from the cell reads, the query or an insert reaches the caller. Rows
            ' already inserted in this call are not undone here, so rolling them back depends on
            ' the transaction the caller passed.
            InsertContactInfo = False
            Throw ObjException
        End Try

    End Function
End Class
