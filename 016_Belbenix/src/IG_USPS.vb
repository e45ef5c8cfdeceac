' Checks postal addresses and ZIP-code city/state pairs against the USPS Web Tools service and
' writes corrected addresses back to the profile tables. VerifyAddress and VerifyCityState each
' seed their result fields with the caller's values, build a request document into the query
' string, fetch the reply through GetResponseXMl, and overwrite the fields from the first matching
' row of the parsed reply. The read-only properties then expose those fields. Results live in
' instance fields, so a caller must read the properties after each call and before the next one.
' CleanProfileAddresses runs VerifyAddress over database rows and saves each result with an
' UPDATE.
Imports System.Xml
Imports System.Threading
Imports System.Globalization
Imports System.Net
Imports System.IO ' to read the contents of the Response stream 

Public Class IG_USPS
    'live server: http://production.shippingapis.com/ShippingAPI.dll
    'test server: http://testing.shippingapis.com/ShippingAPITest.dll
    Dim mstr_USPSBaseURL As String = "http://production.shippingapis.com/ShippingAPI.dll"
    ''' <summary>
    ''' Sent as the USERID attribute of every request document.
    ''' </summary>
    Dim mstr_USPS_UserID As String = "YOUR_USPS_USER_ID"
    ''' <summary>
    ''' A double-quote character, used to wrap attribute values in the hand-built request XML.
    ''' </summary>
    Dim mstr_Quotes As String = Chr(34)

    ''' <summary>
    ''' Results of the last VerifyAddress call. They hold the caller's input until a reply row
    ''' replaces them, so an address the service cannot match reads back unchanged.
    ''' </summary>
    Dim mstr_VerifyAddress_Address1 As String = ""
    Public ReadOnly Property VerifyAddress_Address1() As String
        Get
            Return mstr_VerifyAddress_Address1
        End Get
    End Property
    Dim mstr_VerifyAddress_Address2 As String = ""
    Public ReadOnly Property VerifyAddress_Address2() As String
        Get
            Return mstr_VerifyAddress_Address2
        End Get
    End Property
    Dim mstr_VerifyAddress_City As String = ""
    Public ReadOnly Property VerifyAddress_City() As String
        Get
            Return mstr_VerifyAddress_City
        End Get
    End Property
    Dim mstr_VerifyAddress_State As String = ""
    Public ReadOnly Property VerifyAddress_State() As String
        Get
            Return mstr_VerifyAddress_State
        End Get
    End Property
    Dim mstr_VerifyAddress_Zip As String = ""
    Public ReadOnly Property VerifyAddress_Zip() As String
        Get
            Return mstr_VerifyAddress_Zip
        End Get
    End Property
    Dim mstr_VerifyAddress_ZipExt As String = ""
    Public ReadOnly Property VerifyAddress_ZipExt() As String
        Get
            Return mstr_VerifyAddress_ZipExt
        End Get
    End Property
    ''' <summary>
    ''' Results of the last VerifyCityState call, seeded and replaced the same way as the address
    ''' fields.
    ''' </summary>
    Dim mstr_VerifyCityState_City As String = ""
    Public ReadOnly Property VerifyCityState_City() As String
        Get
            Return mstr_VerifyCityState_City
        End Get
    End Property
    Dim mstr_VerifyCityState_State As String = ""
    Public ReadOnly Property VerifyCityState_State() As String
        Get
            Return mstr_VerifyCityState_State
        End Get
    End Property

    ''' <summary>
    ''' Sets the culture of the calling thread, not just of this object, to en-US, so every later
    ''' culture-sensitive formatting and parsing on that thread is affected.
    ''' </summary>
    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
    End Sub

    ''' <summary>
    ''' Stores the input first so the properties fall back to it when the reply has no Address data.
    ''' It then sends a single-address validation request and copies back the first returned
    ''' address.
    ''' </summary>
    Public Sub VerifyAddress(ByVal CurrentAddress1 As String, ByVal CurrentAddress2 As String, ByVal CurrentCity As String, ByVal CurrentState As String, ByVal CurrentZip As String, ByVal CurrentZipExt As String)
        Try
            mstr_VerifyAddress_Address1 = CurrentAddress1
            mstr_VerifyAddress_Address2 = CurrentAddress2
            mstr_VerifyAddress_City = CurrentCity
            mstr_VerifyAddress_State = CurrentState
            mstr_VerifyAddress_Zip = CurrentZip
            mstr_VerifyAddress_ZipExt = CurrentZipExt
            Dim BaseUri As String = mstr_USPSBaseURL + "?API=Verify&XML="
            'actually only one address, but need all those %20 to fool "GET" and use "POST" instead
            Dim Address As String = "<AddressValidateRequest%20USERID=" + mstr_Quotes + mstr_USPS_UserID + mstr_Quotes + "><Address ID=" + mstr_Quotes + "1" + mstr_Quotes + "><Address1>" + CurrentAddress1 + "</Address1><Address2>" + CurrentAddress2 + "</Address2><City>" + CurrentCity + "</City><State>" + CurrentState + "</State><Zip5>" + CurrentZip + "</Zip5><Zip4>" + CurrentZipExt + "</Zip4></Address></AddressValidateRequest>"
            BaseUri = BaseUri + Address
            Dim XMLResponse As String = GetResponseXMl(BaseUri)

            Dim dsUPS As New DataSet()
            Dim stringReader As New StringReader(XMLResponse)
            ' ReadXml infers tables from the reply's element names, so an Address element becomes
            ' the table Address with one column per child element; an error reply has no such
            ' table, and the input values stay in place.
            dsUPS.ReadXml(stringReader)
            If dsUPS.Tables("Address") Is Nothing = False Then
                If dsUPS.Tables("Address").Rows.Count > 0 Then
                    With dsUPS.Tables("Address").Rows(0)
                        ' Each named column must exist in the inferred table; a reply missing one
                        ' raises an ArgumentException that reaches the caller through the rethrow.
                        mstr_VerifyAddress_Address1 = .Item("Address1").ToString
                        mstr_VerifyAddress_Address2 = .Item("Address2").ToString
                        mstr_VerifyAddress_City = .Item("City").ToString
                        mstr_VerifyAddress_State = .Item("State").ToString
                        mstr_VerifyAddress_Zip = .Item("Zip").ToString
                        mstr_VerifyAddress_ZipExt = .Item("ZipExt").ToString
                    End With
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the city and state for one five-digit ZIP; the passed city and state are only
    ''' fallbacks, kept when the reply has no ZipCode rows.
    ''' </summary>
    Public Sub VerifyCityState(ByVal ZipCode As String, ByVal CurrentCity As String, ByVal CurrentState As String)
        Try
            mstr_VerifyCityState_City = CurrentCity
            mstr_VerifyCityState_State = CurrentState
            Dim BaseUri As String = mstr_USPSBaseURL + "?API=CityStateLookup&XML="
            'actually only one address, but need all those %20 to fool "GET" and use "POST" instead
            Dim Address As String = "<CityStateLookupRequest%20USERID=" + mstr_Quotes + mstr_USPS_UserID + mstr_Quotes + "><ZipCode ID= " + mstr_Quotes + "0" + mstr_Quotes + "><Zip5>" + ZipCode + "</Zip5></ZipCode></CityStateLookupRequest>"
            BaseUri = BaseUri + Address
            Dim XMLResponse As String = GetResponseXMl(BaseUri)

            Dim dsUPS As New DataSet()
            Dim stringReader As New StringReader(XMLResponse)
            dsUPS.ReadXml(stringReader)
            If dsUPS.Tables("ZipCode") Is Nothing = False Then
                If dsUPS.Tables("ZipCode").Rows.Count > 0 Then
                    ' Only the first ZipCode row is read; the request carries a single ZipCode
                    ' element with ID 0.
                    With dsUPS.Tables("ZipCode").Rows(0)
                        mstr_VerifyCityState_City = .Item("City").ToString
                        mstr_VerifyCityState_State = .Item("State").ToString
                    End With
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Sends the fully built URL as a POST with no body, since the request document already sits in
    ''' the query string, and returns the whole reply text.
    ''' </summary>
    Private Function GetResponseXMl(ByVal FullURL As String) As String
        Dim XMLResponse As String = ""
        Try
            Try
                Dim request As System.Net.HttpWebRequest
                request = WebRequest.Create(FullURL)
                request.ContentType = "text/xml"
                request.Accept = "text/xml"
                request.Method = "POST"
                ' Get response 
                Dim response2 As Net.WebResponse = request.GetResponse()
                ' Get the response stream into a reader 
                Dim respStream As IO.Stream = response2.GetResponseStream()
                ' StreamReader decodes as UTF-8 by default unless the stream starts with a
                ' byte-order mark.
                Dim reader As IO.StreamReader = New IO.StreamReader(respStream)
                XMLResponse = reader.ReadToEnd()
                reader.Close()
                respStream.Close()
                reader = Nothing
                respStream = Nothing
            Catch ex As Exception
                Throw ex
            End Try
            ' Assigning to the function name sets the return value; an exception before this point
            ' leaves nothing returned and reaches the caller.
            GetResponseXMl = XMLResponse
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Re-verifies the addresses of the given profiles, both the main address on Profile and every
    ''' extra row in ProfileAddress, and overwrites each with the service's answer.
    ''' </summary>
    Public Sub CleanProfileAddresses(ByVal aryProfileIDs As ArrayList)
        Try
            Dim objData As New IG_Data("")
            Dim strSql As String
            Dim dtResults As New DataTable
            Dim dtResults2 As New DataTable

            ' First retrieve all the address information for each profileid in the array
            strSql = "Select ProfileID, Address1, Address2, City, State, Zip, ZipExt From Profile Where ProfileID in (" & objData.ConvertArraylistToCommaSeperatedString(aryProfileIDs) & ")"
            ' Both result sets are loaded before any update runs, so the loops work from a
            ' snapshot and never re-read rows they have changed.
            objData.GetDataAdapter(strSql, Nothing, Nothing, CommandType.Text, Nothing).Fill(dtResults)
            strSql = "Select ID, Address1, Address2, City, State, Zip, ZipExt From ProfileAddress Where ProfileID in (" & objData.ConvertArraylistToCommaSeperatedString(aryProfileIDs) & ")"
            objData.GetDataAdapter(strSql, Nothing, Nothing, CommandType.Text, Nothing).Fill(dtResults2)
            ' One lookup object serves every row; each VerifyAddress call overwrites all six
            ' result fields, so reading them right after the call gives that row's answer.
            Dim objUSPS As New IG_USPS

            ' Next call the USPS web service to Verify Address and then Update the record with the results.
            For Each dr As DataRow In dtResults.Rows
                Dim intProfileID As Integer = dr("ProfileID")
                ' Null database values become empty strings through ToString, so missing address
                ' parts are sent as empty elements.
                objUSPS.VerifyAddress(dr("Address1").ToString, dr("Address2").ToString, dr("City").ToString, dr("State").ToString, dr("Zip").ToString, dr("ZipExt").ToString)
                ' Single quotes are doubled to fit inside SQL string literals: O'Neil Rd becomes
                ' 'O''Neil Rd'.
                Dim Address1 As String = "'" & objUSPS.VerifyAddress_Address1.Replace("'", "''") & "'"
                Dim Address2 As String = "'" & objUSPS.VerifyAddress_Address2.Replace("'", "''") & "'"
                Dim City As String = "'" & objUSPS.VerifyAddress_City.Replace("'", "''") & "'"
                Dim State As String = "'" & objUSPS.VerifyAddress_State.Replace("'", "''") & "'"
                Dim Zip As String = "'" & objUSPS.VerifyAddress_Zip.Replace("'", "''") & "'"
                Dim ZipExt As String = "'" & objUSPS.VerifyAddress_ZipExt.Replace("'", "''") & "'"
                Dim strSql2 As String = "Update Profile Set Address1 = " & Address1 & ", Address2 = " & Address2 & ", City = " & City & ", State = " & State & ", Zip = " & Zip & ", ZipExt = " & ZipExt & " Where ProfileID = " & intProfileID.ToString
                ' Each row is saved as soon as it is verified; if a later lookup throws, rows
                ' already updated stay updated and the exception reaches the caller.
                objData.ExecuteUpdateCommand(strSql2, Nothing, Nothing)
            Next

            ' Extra addresses are keyed by their own ID rather than by ProfileID, since several of
            ' them may share one ProfileID.
            For Each dr As DataRow In dtResults2.Rows
                Dim intProfileAddressID As Integer = dr("ID")
                objUSPS.VerifyAddress(dr("Address1").ToString, dr("Address2").ToString, dr("City").ToString, dr("State").ToString, dr("Zip").ToString, dr("ZipExt").ToString)
                Dim Address1 As String = "'" & objUSPS.VerifyAddress_Address1.Replace("'", "''") & "'"
                Dim Address2 As String = "'" & objUSPS.VerifyAddress_Address2.Replace("'", "''") & "'"
                Dim City As String = "'" & objUSPS.VerifyAddress_City.Replace("'", "''") & "'"
                Dim State As String = "'" & objUSPS.VerifyAddress_State.Replace("'", "''") & "'"
                Dim Zip As String = "'" & objUSPS.VerifyAddress_Zip.Replace("'", "''") & "'"
                Dim ZipExt As String = "'" & objUSPS.VerifyAddress_ZipExt.Replace("'", "''") & "'"
                Dim strSql2 As String = "Update ProfileAddress Set Address1 = " & Address1 & ", Address2 = " & Address2 & ", City = " & City & ", State = " & State & ", Zip = " & Zip & ", ZipExt = " & ZipExt & " Where ID = " & intProfileAddressID.ToString
                objData.ExecuteUpdateCommand(strSql2, Nothing, Nothing)
            Next

            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class
