' Builds and sends calls to a remote API gateway, and reports which classes and methods that
' gateway may expose. A caller sets the target namespace, type, method and name/value parameters.
' InvokeRemoteGatewayFunction then encodes them into the query string of BaseURL for a GET, while
' PostRemoteGatewayFunction serializes them to JSON and posts them; the gateway key travels with
' each call. Shared helpers issue and check encrypted anti-forgery tokens tied to the database
' catalog, client IP and issue time. Reflection members load BelreNo.dll and WelviNo.dll from
' AssemblyDirectoryPath and filter types and methods by name, exclusion lists and
' WC_APIAccessAttribute.
Imports WelviNo
Imports System.Collections.Generic
Imports System.Diagnostics
Imports System.Globalization
Imports System.Net
Imports System.Reflection
Imports System.Linq
Imports System.Web 


''' <summary>
''' InternalAccess here means IsPublicGatewayClass rejects this class itself when the assemblies are
''' scanned, so the gateway manager is never listed as a callable gateway class.
''' </summary>
<WC_APIAccessAttribute(WC_APIAccessAttribute.AccessTypeEnum.InternalAccess)>
Public Class WC_GatewayManager
    Inherits WC_DataManagerBase

    Private mobj_LogonManager As New WC_LogonManager
    ''' <summary>
    ''' Declared as Object, so calls on it such as GetAPIGatewayURL_FullQualified and
    ''' GetAPIGatewayURL_RootRelative are resolved late-bound at run time.
    ''' </summary>
    Private mobj_URLManager As Object = New WC_SystemURLManager
    Private mstr_BaseURL As String = ""
    Private mstr_GatewayKey As String = ""
    ''' <summary>
    ''' Sent as the Namespace parameter of every gateway call unless a caller overrides it.
    ''' </summary>
    Private mstr_AssemblyNamespace As String = "BelreNo"
    Private mstr_TypeName As String = ""
    Private mstr_MethodName As String = ""
    Private mlst_Params As New List(Of WC_NameValue)
    Private mbol_UpdateCacheAsync As Boolean = False
    ''' <summary>
    ''' Sent as the OutputType parameter, and on the POST path also used as the content subtype, so
    ''' the default gives "text/json".
    ''' </summary>
    Private mstr_OutputType As String = "json"
    Private mstr_GatewayKeyDateFormat As String = "mmHHddMMyyyy"
    Private mobj_GatewayKeyDateFormatProvider As CultureInfo = CultureInfo.GetCultureInfo("en-US")
    Private mint_GatewayKeyExpireMinutes As Integer = 30
    Private mstr_AssemblyDirectoryPath As String = ""
    Private mlst_ExcludedGatewayClassNames As New List(Of String)
    Private mlst_ExcludedGatewayMethodNames As New List(Of String)
    Private mbol_IsInternalGatewayCall As Boolean = False
    Private mbol_MakeBaseURLRootRelative As Boolean = False
    ''' <summary>
    ''' Only a value above zero changes the URL that BaseURL returns.
    ''' </summary>
    Private mint_ExecutionDelay As Integer = 0
    Private mbol_UseLocalhostForDebugging As Boolean = False

    Public Sub New()
        ' The default target is the fully qualified gateway URL; MakeBaseURLRootRelative and
        ' UseLocalhostForDebugging can replace it later.
        mstr_BaseURL = mobj_URLManager.GetAPIGatewayURL_FullQualified
    End Sub

    Public Property BaseURL() As String
        Get
            ' The delay parameter is removed and appended again, and the result is written back
            ' into the field, so repeated reads keep a single ExecutionDelay parameter. Setting
            ' ExecutionDelay back to 0 afterwards leaves the last appended value in the stored
            ' URL.
            If Me.ExecutionDelay > 0 Then
                If WC_QueryStringHelper.QueyrstringParameterExists("ExecutionDelay", mstr_BaseURL) Then
                    mstr_BaseURL = WC_QueryStringHelper.RemoveQueryStringParameterFromURL(mstr_BaseURL, "ExecutionDelay")
                End If
                mstr_BaseURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(mstr_BaseURL, "ExecutionDelay", Me.ExecutionDelay.ToString)
            End If
            Return mstr_BaseURL
        End Get
        Set(ByVal Value As String)
            mstr_BaseURL = Value
        End Set
    End Property

    Public Property GatewayKey() As String
        Get
            ' Falls back to the session value "token" only while no key has been set; once set,
            ' the session is not read again for this instance.
            If mstr_GatewayKey.Trim = "" Then
                If Not System.Web.HttpContext.Current Is Nothing Then
                    If Not System.Web.HttpContext.Current.Session("token") Is Nothing Then
                        Me.GatewayKey = System.Web.HttpContext.Current.Session("token").ToString()
                    End If
                End If
            End If
            Return mstr_GatewayKey
        End Get
        Set(ByVal Value As String)
            mstr_GatewayKey = Value
        End Set
    End Property

    Public Property AssemblyNamespace() As String
        Get
            Return mstr_AssemblyNamespace
        End Get
        Set(ByVal Value As String)
            mstr_AssemblyNamespace = Value
        End Set
    End Property

    Public Property TypeName() As String
        Get
            Return mstr_TypeName
        End Get
        Set(ByVal Value As String)
            mstr_TypeName = Value
        End Set
    End Property

    Public Property MethodName() As String
        Get
            Return mstr_MethodName
        End Get
        Set(ByVal Value As String)
            mstr_MethodName = Value
        End Set
    End Property

    Public Property Params() As List(Of WC_NameValue)
        Get
            Return mlst_Params
        End Get
        Set(ByVal Value As List(Of WC_NameValue))
            mlst_Params = Value
        End Set
    End Property

    Public Property UpdateCacheAsync() As Boolean
        Get
            Return mbol_UpdateCacheAsync
        End Get
        Set(ByVal Value As Boolean)
            mbol_UpdateCacheAsync = Value
        End Set
    End Property

    Public Property OutputType() As String
        Get
            Return mstr_OutputType
        End Get
        Set(ByVal Value As String)
            mstr_OutputType = Value
        End Set
    End Property

    Public Function IsGatewayKeyValid(ByVal GatewayKey As String) As Boolean

        Dim AuthInProgress As Boolean = False
        ' The three WC_UserManager methods that produce a token are let through, since the caller
        ' cannot yet hold a valid key while authenticating; the name match ignores case and
        ' surrounding spaces.
        If Me.TypeName.ToLower.Trim = "wc_usermanager" AndAlso (Me.MethodName.ToLower.Trim = "getauthenticateduser" Or Me.MethodName.ToLower.Trim = "getsinglesignonauthenticatedusers" Or Me.MethodName.ToLower.Trim = "getnewtokenfromoldtoken") Then
            AuthInProgress = True
        End If

        ' Internal calls already hold a token made from an active user in the
        ' IsInternalGatewayCall setter, so they skip the logon check.
        If AuthInProgress = True Or Me.IsInternalGatewayCall = True Then
            Return True
        Else
            Dim objLogon As New WC_LogonManager
            ' Storing the key here is a side effect: a later read of GatewayKey returns this
            ' value.
            Me.GatewayKey = GatewayKey
            Return objLogon.IsTokenValidForThisSite(GatewayKey, "")
        End If

    End Function

    ''' <summary>
    ''' Unlike the overload above, this one applies no authentication or internal-call bypass and
    ''' always asks WC_LogonManager.
    ''' </summary>
    Public Function IsGatewayKeyValid() As Boolean
        Dim objLogon As New WC_LogonManager
        Return objLogon.IsTokenValidForThisSite(Me.GatewayKey, "")
    End Function

    Public Shared Function GetAntiForgeryToken(ByVal IP As String, ByVal ValidClasses As List(Of String)) As String
		
		' Token layout before encryption is catalog|IP|issue time|class1|class2…; the time is
		' written with the current culture's default format and read back by Date.TryParse in
		' IsAntiForgeryTokenValid.
		Dim strRet As String = WC_ApplicationManager.ApplicationInstance.InitialCatalog & "|" & IP & "|" & Date.Now.ToString
        For Each strClass As String In ValidClasses
            strRet &= "|" & strClass
        Next
        strRet = WC_QueryStringHelper.EncodeAndEncryptString(strRet)
        Return strRet
    End Function

    Public Shared Function GetAntiForgeryToken(ByVal ValidClasses As List(Of String)) As String
        Dim strRet As String = ""
        ' Outside a web request, or with no client address, an empty string is returned instead of
        ' a token.
        If Not HttpContext.Current Is Nothing Then
            If Not HttpContext.Current.Request Is Nothing Then
                If Not HttpContext.Current.Request.UserHostAddress Is Nothing Then
                    strRet = GetAntiForgeryToken(HttpContext.Current.Request.UserHostAddress, ValidClasses)
                End If
            End If
        End If
        Return strRet
    End Function

    Public Shared Function IsAntiForgeryTokenValid(ByVal Token As String, ByVal IP As String) As Boolean
        Dim booRet As Boolean = False
        Dim strToken As String = WC_QueryStringHelper.DecryptAndDecodeString(Token)
		
		Dim strAppInstance As String = WC_ApplicationManager.ApplicationInstance.InitialCatalog
        ' Four checks must all pass: the decrypted text starts with this instance's catalog name
        ' (case-insensitive), it has at least three segments, segment 1 equals the given IP, and
        ' segment 2 parses as a date.
        If strToken.Trim.StartsWith(strAppInstance.Trim, StringComparison.CurrentCultureIgnoreCase) = True Then
            If strToken.Split("|"c).Count >= 3 AndAlso Not IP Is Nothing AndAlso String.Equals(strToken.Split("|"c)(1).Trim, IP.Trim, StringComparison.OrdinalIgnoreCase) Then
                Dim dteForgeryDate As Date
                If Date.TryParse(strToken.Split("|"c)(2), dteForgeryDate) = True Then
                    ' A token is accepted for 18 hours after issue; for example, one issued at
                    ' 08:00 is valid until 02:00 the next day.
                    If dteForgeryDate >= (Date.Now.AddHours(-18)) Then
                        booRet = True
                    End If
                End If
            End If
        End If

        Return booRet
    End Function

    Public Shared Function IsAntiForgeryTokenValid(ByVal Token As String) As Boolean
        Dim booRet As Boolean = False
        ' Without a current request or client address the token is treated as invalid.
        If Not HttpContext.Current Is Nothing Then
            If Not HttpContext.Current.Request Is Nothing Then
                If Not HttpContext.Current.Request.UserHostAddress Is Nothing Then
                    Dim strIP As String = HttpContext.Current.Request.UserHostAddress
                    booRet = IsAntiForgeryTokenValid(Token, strIP)
                End If
            End If
        End If
        Return booRet
    End Function

    Public Shared Function GetAntiForgeryTokenValidClassListFromString(ByVal Classes As String) As List(Of String)
        ' An empty input gives a list with one empty string, not an empty list.
        Return Classes.Split("|"c).ToList
    End Function

    Public Shared Function GetAuthroizedGatewayClassListFromAntiForgeryToken(ByVal Token As String) As List(Of String)
        Dim ReturnList As New List(Of String)
        Dim strToken As String = WC_QueryStringHelper.DecryptAndDecodeString(Token)
        ' Segments 0 to 2 are catalog, IP and time, so class names start at index 3. A
        ' five-segment token yields two classes, and a token with exactly three segments yields an
        ' empty list.
        If strToken.Split("|"c).Count > 3 Then
            Dim intSegment As Integer = 0
            For Each strSegment As String In strToken.Split("|"c)
                If intSegment > 2 Then
                    ReturnList.Add(strSegment)
                End If
                intSegment += 1
            Next
        End If
        Return ReturnList
    End Function

    Private Function ExecuteGatewayFunction(ByVal RemoteGatewayURL As String) As String
        Dim strRet As String = ""
		
		' The field is read directly, so the session fallback in the GatewayKey getter applies
		' only because InvokeRemoteGatewayFunction reads that property first.
		If IsGatewayKeyValid(mstr_GatewayKey) = True Then
            strRet = WC_WebUtilities.GetHTMLFromURL(RemoteGatewayURL, False, "Mozilla/4.0")
        End If
        Return strRet
    End Function
	
	Private Function ExecuteGatewayFunctionFireAndForget(ByVal RemoteGatewayURL As String) As String
		Dim strRet As String = ""
		
		If IsGatewayKeyValid(mstr_GatewayKey) = True Then
			' The request is started without waiting, so the returned string is always empty.
			WC_WebUtilities.GrabPageAsync(RemoteGatewayURL)
		End If
		Return strRet
	End Function

    Public Function InvokeRemoteGatewayFunction(Optional ByVal FireAndForget As Boolean = False)
        Dim RemoteGatewayURL As String = Me.BaseURL
        ' Fixed parameters are appended in this order, followed by the caller's Params and the
        ' cache and output settings; reading GatewayKey here also fills the field from the session
        ' when it is empty.
        RemoteGatewayURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(RemoteGatewayURL, "GatewayKey", Me.GatewayKey)
        RemoteGatewayURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(RemoteGatewayURL, "Namespace", Me.AssemblyNamespace)
        RemoteGatewayURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(RemoteGatewayURL, "TypeName", Me.TypeName)
        RemoteGatewayURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(RemoteGatewayURL, "MethodName", Me.MethodName)

        If Not Me.Params Is Nothing Then
            For Each NV As WC_NameValue In Me.Params
                RemoteGatewayURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(RemoteGatewayURL, NV.Name, NV.Value)
            Next
        End If

        ' The Boolean and CacheMinutes, which comes from the base class, are converted implicitly
        ' to their string form for the query string.
        RemoteGatewayURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(RemoteGatewayURL, "UpdateCacheAsync", Me.UpdateCacheAsync)
        RemoteGatewayURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(RemoteGatewayURL, "CacheMinutes", Me.CacheMinutes)
        RemoteGatewayURL = WC_QueryStringHelper.AppendQueryStringParameterToURL(RemoteGatewayURL, "OutputType", Me.OutputType)
        
		' Returns the response text in the waiting mode, and an empty string in fire-and-forget
		' mode.
		If FireAndForget = False Then
			Return ExecuteGatewayFunction(RemoteGatewayURL)
		Else
			Return ExecuteGatewayFunctionFireAndForget(RemoteGatewayURL)
		End If
    End Function
	
	Public Function PostRemoteGatewayFunction(Optional ByVal FireAndForget As Boolean = False)
        Try

            Dim RemoteGatewayURL As String = Me.BaseURL
            ' The payload carries the same fields as the GET query string, serialized as one JSON
            ' object from these name/value pairs.
            Dim lstNV As New List(Of WC_NameValue)
            Dim strPostPayload As String = ""

            lstNV.Add(New WC_NameValue("GatewayKey", Me.GatewayKey))
            lstNV.Add(New WC_NameValue("Namespace", Me.AssemblyNamespace))
            lstNV.Add(New WC_NameValue("TypeName", Me.TypeName))
            lstNV.Add(New WC_NameValue("MethodName", Me.MethodName))

            If Not Me.Params Is Nothing Then
                For Each NV As WC_NameValue In Me.Params
                    lstNV.Add(New WC_NameValue(NV.Name, NV.Value))
                Next
            End If
			
            lstNV.Add(New WC_NameValue("UpdateCacheAsync", Me.UpdateCacheAsync))
            lstNV.Add(New WC_NameValue("CacheMinutes", Me.CacheMinutes))
            lstNV.Add(New WC_NameValue("OutputType", Me.OutputType))
            strPostPayload = WC_JSONUtilities.GetJSONStringFromNameValues(lstNV)
			
		    If FireAndForget = False Then
                ' The response is closed and discarded, so this method gives the caller no result
                ' content, only success or an exception.
                Using objHTTPWR As HttpWebResponse = WC_WebUtilities.PostTextToURL(RemoteGatewayURL, strPostPayload, "text/" & Me.OutputType.ToLower.Trim())
                    If Not objHTTPWR Is Nothing Then
                        objHTTPWR.Close()
                    End If
                End Using

            Else
                Dim objHN As New List(Of WC_NameValue)
                ' The content type is passed as a header name/value pair here rather than as a
                ' direct argument as in the waiting branch.
                objHN.Add(New WC_NameValue("contenttype", "text/" & Me.OutputType.ToLower.Trim()))
                WC_WebUtilities.PostTextToURLAsync(RemoteGatewayURL, strPostPayload, objHN)
            End If

        Catch objEx As Exception
            ' Errors reach the caller only in waiting mode; in fire-and-forget mode any exception
            ' is swallowed.
            If FireAndForget = False Then
                Throw objEx
            End If
        End Try
        
    End Function

    Public Function GetAllPublicGatewayClasses() As List(Of WC_GatewayClass)
		
		' Both assemblies are loaded from AssemblyDirectoryPath; outside a web context that path
		' stays empty unless set, so the paths become "\BelreNo.dll" and "\WelviNo.dll".
		Dim strBelreNoPath As String = Me.AssemblyDirectoryPath & "\BelreNo.dll"
		Dim strWelviNoPath As String = Me.AssemblyDirectoryPath & "\WelviNo.dll"
		
		Assembly.LoadFrom(strBelreNoPath)
        Assembly.LoadFrom(strWelviNoPath)

        Dim ReturnList As New List(Of WC_GatewayClass)
        ' WelviNo classes come first in the combined list, followed by BelreNo classes.
        ReturnList.AddRange(Me.GetAllPublicGatewayClassesInWelviNo)
        ReturnList.AddRange(Me.GetAllPublicGatewayClassesInBelreNo)
        Return ReturnList
    End Function

    Public Function GetAllPublicGatewayClassesInBelreNo() As List(Of WC_GatewayClass)
        Dim objAssembly As Assembly = Assembly.LoadFrom(Me.AssemblyDirectoryPath & "\BelreNo.dll")
        Dim lstReturn As New List(Of WC_GatewayClass)
        ' Only exported (public) types are examined, each one passed through IsPublicGatewayClass.
        For Each objType As Type In objAssembly.GetExportedTypes
            If Me.IsPublicGatewayClass(objType) = True Then
                Dim objGC As New WC_GatewayClass
                objGC.Name = objType.Name
                objGC.Namespace = objType.Namespace
                lstReturn.Add(objGC)
            End If
        Next
        Return lstReturn
    End Function

    Public Function GetAllPublicGatewayClassesInWelviNo() As List(Of WC_GatewayClass)
        Dim objAssembly As Assembly = Assembly.LoadFrom(Me.AssemblyDirectoryPath & "\WelviNo.dll")
        Dim lstReturn As New List(Of WC_GatewayClass)
        For Each objType As Type In objAssembly.GetExportedTypes
            If Me.IsPublicGatewayClass(objType) = True Then
                Dim objGC As New WC_GatewayClass
                objGC.Name = objType.Name
                objGC.Namespace = objType.Namespace
                lstReturn.Add(objGC)
            End If
        Next
        Return lstReturn
    End Function

    Private Function IsPublicGatewayClass(ByVal Type As Type) As Boolean
        Dim booRet As Boolean = False
        ' Candidates are types whose short name contains "wc_" in any case.
        If Type.Name.ToLower.Trim.Contains("wc_") Then
            ' The full type name is lowercased and the assembly names are stripped, so
            ' "BelreNo.WC_Foo" becomes ".wc_foo" before the exclusion check.
            Dim strClassName As String = Type.ToString.ToLower.Trim.Replace("belreno", "").Replace("welvino", "")
            If Not Me.ExcludedGatewayClassNames.Contains(strClassName) Then
                booRet = True
            End If

            ' Any InternalAccess or NoAccess attribute overrides the name checks and hides the
            ' type; other access values leave the earlier result unchanged.
            If Type.GetCustomAttributes(GetType(WC_APIAccessAttribute), False).Count > 0 Then
                Dim objAttributes As Object() = Type.GetCustomAttributes(GetType(WC_APIAccessAttribute), False)
                For Each objAttribute As WC_APIAccessAttribute In objAttributes
                    If objAttribute.AccessType = WC_APIAccessAttribute.AccessTypeEnum.InternalAccess Or objAttribute.AccessType = WC_APIAccessAttribute.AccessTypeEnum.NoAccess Then
                        booRet = False
                    End If
                Next
            End If
        End If
        Return booRet
    End Function

    Public Function GetPublicGatewayMethods(ByVal [Namespace] As String, ByVal ClassName As String) As List(Of WC_GatewayMethod)
        Dim objWC_ReflectionHelper As New WC_ReflectionHelper
        objWC_ReflectionHelper.AssemblyNamespace = [Namespace]
        objWC_ReflectionHelper.AssemblyDirectoryPath = Me.AssemblyDirectoryPath
        objWC_ReflectionHelper.TypeName = ClassName
        Dim lstReturn As New List(Of WC_GatewayMethod)
        ' Each method from the reflection helper is kept only if IsPublicGatewayMethod accepts it,
        ' and then mapped into a WC_GatewayMethod description.
        For Each objMethodInfo As MethodInfo In objWC_ReflectionHelper.GetMethods()
            If Me.IsPublicGatewayMethod(objMethodInfo) = True Then
                Dim objWC_GatewayMethod As WC_GatewayMethod = Me.MapMethodInfoToWC_GatewayMethod([Namespace], ClassName, objMethodInfo)
                lstReturn.Add(objWC_GatewayMethod)
            End If
        Next
        Return lstReturn
    End Function

    Public Function GetPublicGatewayMethod(ByVal [Namespace] As String, ByVal ClassName As String, ByVal MethodName As String) As WC_GatewayMethod
        Dim objWC_ReflectionHelper As New WC_ReflectionHelper
        objWC_ReflectionHelper.AssemblyNamespace = [Namespace]
        objWC_ReflectionHelper.AssemblyDirectoryPath = Me.AssemblyDirectoryPath
        objWC_ReflectionHelper.TypeName = ClassName
        Dim objWC_GatewayMethod As New WC_GatewayMethod
        ' No IsPublicGatewayMethod check is made here; the named method is mapped as returned by
        ' the helper.
        Dim objMethodInfo As MethodInfo = objWC_ReflectionHelper.GetMethod(MethodName)
        Return Me.MapMethodInfoToWC_GatewayMethod([Namespace], ClassName, objMethodInfo)
    End Function

    Private Function IsPublicGatewayMethod(ByVal objMI As MethodInfo) As Boolean
        Dim booRet As Boolean = False
        ' Only public methods whose declaring type is in namespace exactly "BelreNo" or "WelviNo"
        ' qualify, so methods inherited from System.Object are dropped by namespace. Property
        ' setters ("set_") are always dropped, and getters only when named in the exclusion list.
        If objMI.IsPublic = True Then
            '   Filter methods declared locally
            If objMI.DeclaringType.Namespace = "BelreNo" Then
                If objMI.MemberType = MemberTypes.Method Then
                    Dim strMethodName As String = objMI.Name.ToLower.Trim
                    ' The lowercased name is compared with the exclusion list, so only the
                    ' lowercase entries that the ExcludedGatewayMethodNames getter generates can
                    ' match.
                    If Not strMethodName.StartsWith("set_") And Not Me.ExcludedGatewayMethodNames.Contains(strMethodName) Then
                        booRet = True
                    End If
                End If
            Else
                '   Filter methods in the WC_DatastructureBase class
                If objMI.DeclaringType.Namespace = "WelviNo" Then
                    If objMI.MemberType = MemberTypes.Method Then
                        Dim strMethodName As String = objMI.Name.ToLower.Trim
                        If Not strMethodName.StartsWith("set_") And Not Me.ExcludedGatewayMethodNames.Contains(strMethodName) Then
                            booRet = True
                        End If
                    End If
                End If
            End If

        End If

        If booRet = True Then
            '   Now check for addition attributes that exclude remote access
            If objMI.GetCustomAttributes(GetType(WC_APIAccessAttribute), False).Count > 0 Then
                Dim objAttributes As Object() = objMI.GetCustomAttributes(GetType(WC_APIAccessAttribute), False)
                For Each objAttribute As WC_APIAccessAttribute In objAttributes
                    If objAttribute.AccessType = WC_APIAccessAttribute.AccessTypeEnum.InternalAccess Or objAttribute.AccessType = WC_APIAccessAttribute.AccessTypeEnum.NoAccess Then
                        booRet = False
                    End If
                Next
            End If
        End If

        Return booRet
    End Function

    Private Function MapMethodInfoToWC_GatewayMethod(ByVal [Namespace] As String, ByVal ClassName As String, ByVal MethodInfo As System.Reflection.MethodInfo) As WC_GatewayMethod
        Dim objWC_GatewayMethod As New WC_GatewayMethod
        Dim objWC_ReflectionHelper As New WC_ReflectionHelper
        objWC_ReflectionHelper.AssemblyNamespace = [Namespace]
        objWC_ReflectionHelper.AssemblyDirectoryPath = Me.AssemblyDirectoryPath
        objWC_ReflectionHelper.TypeName = ClassName
        objWC_ReflectionHelper.MethodName = MethodInfo.Name
        objWC_GatewayMethod.Name = MethodInfo.Name
        objWC_GatewayMethod.IsStatic = MethodInfo.IsStatic
        objWC_GatewayMethod.GatewayClass.Name = ClassName
        objWC_GatewayMethod.GatewayClass.Namespace = [Namespace]
        objWC_GatewayMethod.ReturnType = MethodInfo.ReturnType
        ' Parameters come from the helper looked up by class and method name, not from the
        ' MethodInfo passed in; each keeps its declared default value.
        For Each objParameterInfo As ParameterInfo In objWC_ReflectionHelper.GetMethodParameters()
            Dim objWC_GatewayMethodParam As New WC_GatewayMethodParam
            objWC_GatewayMethodParam.Name = objParameterInfo.Name
            objWC_GatewayMethodParam.Type = objParameterInfo.ParameterType
            objWC_GatewayMethodParam.DefaultValue = objParameterInfo.DefaultValue
            objWC_GatewayMethod.Parameters.Add(objWC_GatewayMethodParam)
        Next

        ' A method carrying WC_GatewayMethodOutputsXMLAttribute is flagged so consumers know it
        ' produces XML only.
        If Me.MethodHasAttribute(MethodInfo, GetType(WC_GatewayMethodOutputsXMLAttribute)) Then
            objWC_GatewayMethod.OutputsOnlyXML = True
        Else
            objWC_GatewayMethod.OutputsOnlyXML = False
        End If

        Return objWC_GatewayMethod
    End Function

	Public Function MethodHasAttribute(ByVal MethodInfo As MethodInfo, ByVal AttributeType As Type) As Boolean

		Dim booRet As Boolean = False

		' Attribute.GetCustomAttributes also returns inherited and derived attribute types; the
		' exact type comparison below keeps only instances of AttributeType itself.
		For Each objAttribute As Attribute In Attribute.GetCustomAttributes(MethodInfo, AttributeType)
			If objAttribute.GetType() Is AttributeType Then
				booRet = True
				Exit For
			End If
		Next

		Return booRet
		
	End Function

    Public Property AssemblyDirectoryPath() As String
        Get
            ' Resolves to the site's bin folder on first read inside a web request; outside one it
            ' stays empty unless set.
            If mstr_AssemblyDirectoryPath.Trim = "" Then
                If Not System.Web.HttpContext.Current Is Nothing Then
                    Me.AssemblyDirectoryPath = System.Web.HttpContext.Current.Server.MapPath("~/bin")
                End If
            End If
            Return mstr_AssemblyDirectoryPath
        End Get
        Set(ByVal Value As String)
            mstr_AssemblyDirectoryPath = Value
        End Set
    End Property

    Public Property ExcludedGatewayClassNames As List(Of String)
        Get
            ' Defaults are seeded only while the list is empty, which also happens after a caller
            ' assigns an empty list.
            If Me.mlst_ExcludedGatewayClassNames.Count = 0 Then
                Me.mlst_ExcludedGatewayClassNames.Add("WC_GatewayManager")
                For Each strClassName As String In mlst_ExcludedGatewayClassNames
                    strClassName.ToLower.Trim()
                Next
            End If
            Return mlst_ExcludedGatewayClassNames
        End Get
        Set(ByVal value As List(Of String))
            mlst_ExcludedGatewayClassNames = value
        End Set
    End Property

    Public Property ExcludedGatewayMethodNames As List(Of String)
        Get
            ' Seeding runs only while the list is empty; after this first read it is never empty,
            ' so the defaults are built once per instance.
            If mlst_ExcludedGatewayMethodNames.Count = 0 Then
                mlst_ExcludedGatewayMethodNames.Add("tostring")
                mlst_ExcludedGatewayMethodNames.Add("gethashcode")
                mlst_ExcludedGatewayMethodNames.Add("gettype")
                mlst_ExcludedGatewayMethodNames.Add("equals")
                mlst_ExcludedGatewayMethodNames.Add("mapdatareadertoobject")
                mlst_ExcludedGatewayMethodNames.Add("mapdatarowtoobject")
                mlst_ExcludedGatewayMethodNames.Add("delete")
                mlst_ExcludedGatewayMethodNames.Add("GetAllObjectPropertiesThatRequireDatabasePersistenceWithChanges")
                mlst_ExcludedGatewayMethodNames.Add("SetCurrentObjectValuesAsObjectOriginalPropertyValues")
                mlst_ExcludedGatewayMethodNames.Add("RaisePropertyChangedEvent")
                mlst_ExcludedGatewayMethodNames.Add("remove_PropertyChanged")
                mlst_ExcludedGatewayMethodNames.Add("add_PropertyChanged")
                mlst_ExcludedGatewayMethodNames.Add("VerifyPropertyName")
                mlst_ExcludedGatewayMethodNames.Add("add_PropertyChanged")
                mlst_ExcludedGatewayMethodNames.Add("GetAllObjectProperties")
                mlst_ExcludedGatewayMethodNames.Add("GetAllObjectPropertiesThatRequireDatabasePersistence")
                mlst_ExcludedGatewayMethodNames.Add("GetAllObjectPropertiesThatRequireDatabasePersistenceWithChanges")
                mlst_ExcludedGatewayMethodNames.Add("GetObjectPropertyOriginalValue")
                mlst_ExcludedGatewayMethodNames.Add("GetObjectPropertyType")
                mlst_ExcludedGatewayMethodNames.Add("GetObjectPropertyValue")
                mlst_ExcludedGatewayMethodNames.Add("RaisePropertyChangedEvent")
                mlst_ExcludedGatewayMethodNames.Add("remove_PropertyChanged")
                mlst_ExcludedGatewayMethodNames.Add("SetCurrentObjectValuesAsObjectOriginalPropertyValues")
                mlst_ExcludedGatewayMethodNames.Add("VerifyPropertyName")
                mlst_ExcludedGatewayMethodNames.Add("add_PropertyChanged")

                Dim lstRealPropertyMethods As New List(Of String)
                ' For each seeded name, the lowercase form and its "set_" and "get_" variants are
                ' added. For example, "GetObjectPropertyValue" adds "getobjectpropertyvalue",
                ' "set_getobjectpropertyvalue" and "get_getobjectpropertyvalue".
                For Each strPropertyMethod As String In mlst_ExcludedGatewayMethodNames
                    lstRealPropertyMethods.Add(strPropertyMethod.ToLower.Trim)
                    lstRealPropertyMethods.Add("set_" & strPropertyMethod.ToLower.Trim)
                    lstRealPropertyMethods.Add("get_" & strPropertyMethod.ToLower.Trim)
                Next

                ' Adding after the loop avoids changing the list while it is being enumerated.
                mlst_ExcludedGatewayMethodNames.AddRange(lstRealPropertyMethods)

            End If
            Return mlst_ExcludedGatewayMethodNames
        End Get
        Set(ByVal value As List(Of String))
            mlst_ExcludedGatewayMethodNames = value
        End Set
    End Property

    Public Property IsInternalGatewayCall As Boolean
        Get
            Return Me.mbol_IsInternalGatewayCall
        End Get
        Set(value As Boolean)
            Me.mbol_IsInternalGatewayCall = value
            ' Setting True needs ConnectionString to be set first, because it looks up the first
            ' active user and stores a fresh logon token for that user as GatewayKey.
            If Me.mbol_IsInternalGatewayCall = True Then
                Dim objUserManager As New WC_UserManager()
                objUserManager.ConnectionString = Me.ConnectionString
                Dim booFoundUser As Boolean = False
                Dim objUser As WC_User = objUserManager.GetFirstActiveUser
                ' A user whose UserNum is not above zero counts as not found, and the setter then
                ' throws instead of leaving the key empty.
                If objUser.UserNum > 0 Then
                    Dim objLogonManager As New WC_LogonManager()
                    objLogonManager.ConnectionString = Me.ConnectionString
                    Me.GatewayKey = objLogonManager.CreateLogonTokenFromUserNum(objUser.UserNum)
                    booFoundUser = True
                End If
                If booFoundUser = False Then
                    Throw New Exception("No user found to validate gateway against.")
                End If
            End If
        End Set
    End Property

    Public Property MakeBaseURLRootRelative As Boolean
        Get
            Return Me.mbol_MakeBaseURLRootRelative
        End Get
        Set(value As Boolean)
            Me.mbol_MakeBaseURLRootRelative = value
            ' Only True changes BaseURL; setting False later does not restore the fully qualified
            ' URL.
            If Me.mbol_MakeBaseURLRootRelative = True Then
                Me.BaseURL = Me.mobj_URLManager.GetAPIGatewayURL_RootRelative
            End If
        End Set
    End Property

    Public Property ExecutionDelay As Integer
        Get
            Return Me.mint_ExecutionDelay
        End Get
        Set(value As Integer)
            ' Read by the BaseURL getter, which adds or replaces the ExecutionDelay query
            ' parameter whenever this value is above zero.
            Me.mint_ExecutionDelay = value
        End Set
    End Property

    Public Property UseLocalhostForDebugging As Boolean
        Get
            Return Me.mbol_UseLocalhostForDebugging
        End Get
        Set(value As Boolean)
            Me.mbol_UseLocalhostForDebugging = value
            If value = True Then
                ' The base URL is replaced only while a debugger is attached; otherwise setting
                ' True has no effect on BaseURL.
                If Debugger.IsAttached = True Then
                    Me.BaseURL = "https://localhost.gateway.example/external/wcpages/v12/gateway/gateway.aspx"
                End If
            End If
        End Set
    End Property

End Class
