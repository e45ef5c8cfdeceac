Imports System.Configuration
Imports System.Data.SqlClient
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Xml
Imports System.Xml.Serialization

Namespace Global.TelviTo
    ''' <summary>
    ''' Client of the Intacct XML gateway for one company login: each call posts one request
    ''' document (control, login, one get_list or create_gltransaction) to GatewayURL and reads the reply.
    ''' </summary>
    Public Class WC_Intacct
        Private Const API_NAMESPACE As String = "http://tempuri.org/api.v2.1"

        ''' <summary>
        ''' The gateway address: the IntacctGatewayURL appSetting when set, else the public gateway.
        ''' The sender id and password (IntacctSenderID, IntacctSenderPassword) come from
        ''' appSettings too.
        ''' </summary>
        Public Shared Property GatewayURL As String = If(ConfigurationManager.AppSettings("IntacctGatewayURL"), "https://api.intacct.com/ia/xml/xmlgw.phtml")

        Private mstr_CompanyID As String
        Private mstr_UserID As String
        Private mstr_Password As String

        ''' <summary>
        ''' The SyvaTix database whose Accounts table GetIntacctAccountsNotInSyvaTix compares with;
        ''' when empty, every Intacct account is listed.
        ''' </summary>
        Public Property ConnectionString As String = ""

        Public Sub New(ByVal CompanyID As String, ByVal UserID As String, ByVal Password As String)
            mstr_CompanyID = CompanyID
            mstr_UserID = UserID
            mstr_Password = Password
        End Sub

        ''' <summary>
        ''' True when the gateway accepts the sender and the company login; a refused login gives
        ''' False, a gateway that cannot be reached throws.
        ''' </summary>
        Public Function TestConnectToIntacct() As Boolean
            Dim reply As XmlDocument = PostRequest(New get_list With {.object = get_listObject.location, .maxitems = "1"})
            Dim ns As XmlNamespaceManager = Namespaces(reply)
            Return NodeText(reply, "/a:response/a:control/a:status", ns) = "success" AndAlso
                   NodeText(reply, "/a:response/a:operation/a:authentication/a:status", ns) = "success"
        End Function

        ''' <summary>
        ''' The company's departments; inactive ones only when IncludeInactive is True.
        ''' </summary>
        Public Function GetIntacctDepartments(ByVal IncludeInactive As Boolean) As List(Of department)
            Return ReadList(Of department)(get_listObject.department).Where(Function(d) IncludeInactive OrElse d.status = "active").ToList()
        End Function

        ''' <summary>
        ''' The company's locations; inactive ones only when IncludeInactive is True.
        ''' </summary>
        Public Function GetIntacctLocations(ByVal IncludeInactive As Boolean) As List(Of location)
            Return ReadList(Of location)(get_listObject.location).Where(Function(l) IncludeInactive OrElse l.status = "active").ToList()
        End Function

        ''' <summary>
        ''' The company's GL journals (symbol, title); inactive ones only when IncludeInactive is True.
        ''' </summary>
        Public Function GetIntacctJournals(ByVal IncludeInactive As Boolean) As List(Of journal)
            Return ReadList(Of journal)(get_listObject.journal).Where(Function(j) IncludeInactive OrElse j.status = "active").ToList()
        End Function

        ''' <summary>
        ''' The GL accounts of the company (AccountNum, Descr) whose number is not yet in the
        ''' SyvaTix Accounts table.
        ''' </summary>
        Public Function GetIntacctAccountsNotInSyvaTix() As DataTable
            Dim existing As New HashSet(Of String)
            If Not String.IsNullOrEmpty(ConnectionString) Then
                Using cn As New SqlConnection(ConnectionString), cmd As New SqlCommand("Select AccountNum From Accounts", cn)
                    cn.Open()
                    Using rdr As SqlDataReader = cmd.ExecuteReader()
                        While rdr.Read()
                            existing.Add(Convert.ToString(rdr(0)).Trim())
                        End While
                    End Using
                End Using
            End If

            Dim dt As New DataTable("Accounts")
            dt.Columns.Add("AccountNum", GetType(String))
            dt.Columns.Add("Descr", GetType(String))
            Dim reply As XmlDocument = PostRequest(New get_list With {.object = get_listObject.glaccount})
            Dim ns As XmlNamespaceManager = Namespaces(reply)
            For Each account As XmlNode In ResultData(reply, ns).SelectNodes("a:glaccount", ns)
                Dim accountNo As String = NodeText(account, "a:accountno", ns)
                If Not existing.Contains(accountNo.Trim()) Then dt.Rows.Add(accountNo, NodeText(account, "a:title", ns))
            Next
            Return dt
        End Function

        ''' <summary>
        ''' Creates one GL journal entry in the journal JournalID, dated DateCreated; the entries
        ''' (debit and credit lines) must balance. Returns "" when Intacct recorded it, else the
        ''' gateway's error text (refused login or function); a gateway that cannot be reached throws.
        ''' </summary>
        Public Function CreateGLTransaction(ByVal JournalID As String, ByVal DateCreated As Date, ByVal Description As String, ByVal ReferenceNo As String, ByVal Entries As List(Of glentry)) As String
            Dim reply As XmlDocument = PostRequest(New create_gltransaction With {
                .journalid = JournalID,
                .datecreated = New datecreated With {.year = DateCreated.Year.ToString(), .month = DateCreated.Month.ToString(), .day = DateCreated.Day.ToString()},
                .description = Description,
                .referenceno = ReferenceNo,
                .gltransactionentries = New gltransactionentries With {.glentry = Entries.ToArray()}})
            Try
                ResultData(reply, Namespaces(reply))
                Return ""
            Catch ex As Exception
                Return ex.Message
            End Try
        End Function

        Private Function ReadList(Of T)(ByVal listObject As get_listObject) As List(Of T)
            Dim reply As XmlDocument = PostRequest(New get_list With {.object = listObject})
            Dim ns As XmlNamespaceManager = Namespaces(reply)
            Dim serializer As New XmlSerializer(GetType(T))
            Dim items As New List(Of T)
            For Each node As XmlNode In ResultData(reply, ns).SelectNodes("a:" & listObject.ToString(), ns)
                Using rdr As New XmlNodeReader(node)
                    items.Add(CType(serializer.Deserialize(rdr), T))
                End Using
            Next
            Return items
        End Function

        ''' <summary>
        ''' Posts the request for one function (get_list or create_gltransaction) and returns the
        ''' reply; a reply whose control block failed throws with the gateway's error text.
        ''' </summary>
        Private Function PostRequest(ByVal functionItem As Object) As XmlDocument
            Dim listRequest As get_list = TryCast(functionItem, get_list)
            Dim req As New request With {
                .control = New control With {
                    .senderid = ConfigurationManager.AppSettings("IntacctSenderID"),
                    .password = ConfigurationManager.AppSettings("IntacctSenderPassword"),
                    .controlid = Guid.NewGuid().ToString(),
                    .uniqueid = "false",
                    .dtdversion = "2.1"},
                .operation = New operation With {
                    .authentication = New authentication With {.login = New login With {.userid = mstr_UserID, .companyid = mstr_CompanyID, .password = mstr_Password}},
                    .content = New content With {.function = {New [function] With {.controlid = If(listRequest Is Nothing, functionItem.GetType().Name, listRequest.object.ToString()), .Item = functionItem}}}}}

            Dim body As Byte()
            Using ms As New MemoryStream()
                Using writer As New StreamWriter(ms, New UTF8Encoding(False))
                    Call New XmlSerializer(GetType(request)).Serialize(writer, req)
                End Using
                body = ms.ToArray()
            End Using

            Dim web As HttpWebRequest = CType(WebRequest.Create(GatewayURL), HttpWebRequest)
            web.Method = "POST"
            web.ContentType = "x-intacct-xml-request"
            web.ContentLength = body.Length
            Using rs As Stream = web.GetRequestStream()
                rs.Write(body, 0, body.Length)
            End Using

            Dim reply As New XmlDocument()
            Using resp As WebResponse = web.GetResponse(), rs As Stream = resp.GetResponseStream()
                reply.Load(rs)
            End Using

            Dim ns As XmlNamespaceManager = Namespaces(reply)
            If NodeText(reply, "/a:response/a:control/a:status", ns) <> "success" Then
                Throw New Exception("Intacct refused the request: " & ErrorText(reply.SelectSingleNode("/a:response/a:errormessage", ns)))
            End If
            Return reply
        End Function

        ''' <summary>
        ''' The data element of the reply's result; a failed login or function throws with the
        ''' gateway's error text.
        ''' </summary>
        Private Function ResultData(ByVal reply As XmlDocument, ByVal ns As XmlNamespaceManager) As XmlNode
            If NodeText(reply, "/a:response/a:operation/a:authentication/a:status", ns) <> "success" Then
                Throw New Exception("Intacct login failed: " & ErrorText(reply.SelectSingleNode("/a:response/a:operation/a:errormessage", ns)))
            End If
            Dim result As XmlNode = reply.SelectSingleNode("/a:response/a:operation/a:result", ns)
            If result Is Nothing OrElse NodeText(result, "a:status", ns) <> "success" Then
                Throw New Exception("Intacct function failed: " & If(result Is Nothing, "no result", ErrorText(result.SelectSingleNode("a:errormessage", ns))))
            End If
            Return If(result.SelectSingleNode("a:data", ns), reply.CreateElement("data", API_NAMESPACE))
        End Function

        Private Shared Function ErrorText(ByVal errorNode As XmlNode) As String
            If errorNode Is Nothing Then Return "no error message"
            Dim message As errormessage
            Using rdr As New XmlNodeReader(errorNode)
                message = CType(New XmlSerializer(GetType(errormessage)).Deserialize(rdr), errormessage)
            End Using
            If message.error Is Nothing Then Return "no error message"
            Return String.Join("; ", message.error.Select(Function(e) (e.errorno & " " & e.description & " " & e.description2).Trim()))
        End Function

        Private Shared Function Namespaces(ByVal doc As XmlDocument) As XmlNamespaceManager
            Dim ns As New XmlNamespaceManager(doc.NameTable)
            ns.AddNamespace("a", API_NAMESPACE)
            Return ns
        End Function

        Private Shared Function NodeText(ByVal parent As XmlNode, ByVal path As String, ByVal ns As XmlNamespaceManager) As String
            Dim node As XmlNode = parent.SelectSingleNode(path, ns)
            Return If(node Is Nothing, "", node.InnerText)
        End Function
    End Class
End Namespace
