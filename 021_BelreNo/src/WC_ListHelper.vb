' Shared helpers that convert data between generic lists, ArrayLists, comma-separated strings, XML
' text or files, and DataTables, plus a file cache of serialized lists keyed on the current web
' request. For the cache, GetLegalFileName builds a file name from the server name, URL path and
' query string. GetFullXMLFilePath or GetCachedXMLFullLocalPathFromCurrentURL maps that name into
' the application's TMP folder, and HasCachedXMLVersion decides freshness by the file's last write
' time, deleting stale files as it goes. WriteListToXML writes only when no fresh file exists, and
' ConvertXMLToList reads a file back. The URL-based methods depend on HttpContext.Current, so they
' work only inside a web request.
Imports System
Imports System.Xml.Serialization
Imports System.IO
Imports System.Reflection
Imports System.Collections.Generic
Imports System.Web
Imports WelviNo
Imports System.Text
Public Class WC_ListHelper


    ''' <summary>
    ''' Determines if the list contains an object with a specific property value.  
    ''' e.g. ProductList.ContainsObjectWithPropertyValue("ProductID", 123)
    ''' </summary>
    ''' <typeparam name="T">The type for List</typeparam>
    ''' <param name="list">The lists to check</param>
    ''' <param name="PropertyName">The name of the property to check</param>
    ''' <param name="PropertyValue">The property value to check</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function ListContainsObjectWithPropertyValue(Of T)(ByVal list As List(Of T), PropertyName As String, PropertyValue As Object) As Boolean

        ' Becomes True on the first match, and both loops stop there, so later items are never
        ' inspected.
        Dim ObjectExists As Boolean = False

        For Each obj As T In list

            ' Properties come from the declared type T, not from each item's runtime type, so a
            ' property that exists only on a derived class of an item is not found.
            Dim props = GetType(T).GetProperties(System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

            For Each prop In props

                ' The name match ignores case under the invariant culture, so "productid" finds a
                ' property named ProductID.
                If prop.Name.Equals(PropertyName, StringComparison.InvariantCultureIgnoreCase) Then
                    ' Both sides are Object, so VB's late-bound equality is used: an Integer
                    ' property holding 123 matches a Long 123 passed in.
                    If prop.GetValue(obj, Nothing) = PropertyValue Then
                        ObjectExists = True
                        ' This leaves only the property loop; the outer item loop is stopped by
                        ' the check below.
                        Exit For
                    End If

                End If
            Next

            If ObjectExists Then
                Exit For
            End If

        Next

        Return ObjectExists

    End Function


    ''' <summary>
    ''' The List(Of Object) overload joins each item's ToString. An empty builder marks the first
    ''' item, which gets no leading separator. {1, "a"} gives "1,a", or "'1', 'a'" with
    ''' MakeSQLReadyString. With quoting the separator is comma plus space; without it, a bare
    ''' comma. If the first item's text is empty and quoting is off, the builder stays empty, so the
    ''' next item is also treated as first: {"", "b"} gives "b".
    ''' </summary>
    Public Shared Function ConvertListToCommaSeperatedString(ListObject As List(Of Object), Optional MakeSQLReadyString As Boolean = False) As String

        Dim s As String = ""

        Try

            Dim sb As StringBuilder = New StringBuilder

            For Each Obj In ListObject
                If sb.Length = 0 Then
                    If MakeSQLReadyString Then
                        ' Embedded single quotes are doubled inside the quotes, so O'Brien becomes
                        ' 'O''Brien'.
                        sb.Append("'" & Obj.ToString.Replace("'", "''") & "'")
                    Else
                        sb.Append(Obj.ToString)
                    End If

                Else
                    If MakeSQLReadyString Then
                        sb.Append(", '" & Obj.ToString.Replace("'", "''") & "'")
                    Else
                        sb.Append("," & Obj.ToString)
                    End If
                End If

            Next

            s = sb.ToString()

        Catch ex As System.Exception

            Throw ex

        End Try

        Return s

    End Function

    ''' <summary>
    ''' Converts a List of Integers to comma seperated list
    ''' </summary>
    ''' <param name="ListObject"></param>
    ''' <param name="MakeSQLReadyString"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function ConvertListOfIntegerToCSV(ByVal ListObject As List(Of Integer), ByVal MakeSQLReadyString As Boolean) As String

        Dim s As String = ""

        Try

            Dim sb As StringBuilder = New StringBuilder

            ' Each Integer is boxed to Object before ToString. Digits never contain quotes, so the
            ' flag only adds the wrapping quotes: {1, 2} gives "'1', '2'".
            For Each Obj As Object In ListObject
                If sb.Length = 0 Then
                    If MakeSQLReadyString Then
                        sb.Append("'" & Obj.ToString.Replace("'", "''") & "'")
                    Else
                        sb.Append(Obj.ToString)
                    End If

                Else
                    If MakeSQLReadyString Then
                        sb.Append(", '" & Obj.ToString.Replace("'", "''") & "'")
                    Else
                        sb.Append("," & Obj.ToString)
                    End If
                End If

            Next

            s = sb.ToString()

        Catch ex As System.Exception

            Throw ex

        End Try

        Return s

    End Function


    ''' <summary>
    ''' This overload has no quoting option. It appends "n," for each number and then cuts the final
    ''' character, so {4, 5} becomes "4,5," and then "4,5". An empty list stays "".
    ''' </summary>
    Public Shared Function ConvertListOfIntegerToCSV(ByVal IntegerList As List(Of Integer)) As String

        Dim CommaSeperatedString As String = ""

        Try

            For Each i As Integer In IntegerList
                CommaSeperatedString &= i.ToString() & ","
            Next

            If CommaSeperatedString.Trim <> "" Then
                ' The string holds no spaces, so Trim leaves the length unchanged and Left(length
                ' - 1) removes exactly the trailing comma.
                CommaSeperatedString = Left(CommaSeperatedString.Trim(), (CommaSeperatedString.Length - 1))
            End If

        Catch ex As System.Exception

            Throw ex

        End Try

        Return CommaSeperatedString

    End Function

    ''' <summary>
    ''' Creates a comma seperated string from all the object in a list.  Makes a call to .ToString() on each item.
    ''' </summary>
    ''' <param name="ListObject">The list</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function ConvertListToCommaSeperatedString(ListObject As List(Of String), Optional MakeSQLReadyString As Boolean = False) As String


        Dim s As String = ""

        Try

            Dim sb As StringBuilder = New StringBuilder

            ' Items are already strings, so Replace is called on them directly. The
            ' empty-first-item rule of the Object overload applies here too.
            For Each Obj In ListObject
                If sb.Length = 0 Then
                    If MakeSQLReadyString Then
                        sb.Append("'" & Obj.Replace("'", "''") & "'")
                    Else
                        sb.Append(Obj.ToString)
                    End If

                Else
                    If MakeSQLReadyString Then
                        sb.Append(", '" & Obj.Replace("'", "''") & "'")
                    Else
                        sb.Append("," & Obj)
                    End If
                End If

            Next

            s = sb.ToString()

        Catch ex As System.Exception

            Throw ex

        End Try

        Return s



    End Function


    ''' <summary>
    ''' The Count check returns "" for an empty list without creating a builder. A List(Of Integer)
    ''' argument that omits the flag resolves to this overload.
    ''' </summary>
    Public Shared Function ConvertListToCommaSeperatedString(ListObject As List(Of Integer), Optional MakeSQLReadyString As Boolean = False) As String

        Dim s As String = ""

        Try

            If ListObject.Count > 0 Then

                Dim sb As StringBuilder = New StringBuilder

                For Each Obj In ListObject
                    If sb.Length = 0 Then
                        If MakeSQLReadyString Then
                            sb.Append("'" & Obj.ToString.Replace("'", "''") & "'")
                        Else
                            sb.Append(Obj.ToString)
                        End If

                    Else
                        If MakeSQLReadyString Then
                            sb.Append(", '" & Obj.ToString.Replace("'", "''") & "'")
                        Else
                            sb.Append("," & Obj.ToString)
                        End If
                    End If

                Next

                s = sb.ToString()

            End If

        Catch ex As System.Exception

            Throw ex

        End Try

        Return s

    End Function


    ''' <summary>
    ''' The loop variable is Object, so each item's Value member is read by late binding and
    ''' converted with ToString before quoting and joining.
    ''' </summary>
    Public Shared Function ConvertListToCommaSeperatedString(ListObject As List(Of WC_StringValue), Optional MakeSQLReadyString As Boolean = False) As String

        Dim s As String = ""

        Try

            Dim sb As StringBuilder = New StringBuilder

            For Each Obj As Object In ListObject
                If sb.Length = 0 Then
                    If MakeSQLReadyString Then
                        sb.Append("'" & Obj.Value.ToString.Replace("'", "''") & "'")
                    Else
                        sb.Append(Obj.Value.ToString)
                    End If

                Else
                    If MakeSQLReadyString Then
                        sb.Append(", '" & Obj.Value.ToString.Replace("'", "''") & "'")
                    Else
                        sb.Append("," & Obj.Value.ToString)
                    End If
                End If

            Next

            s = sb.ToString()

        Catch ex As System.Exception

            Throw ex

        End Try

        Return s


    End Function


    ''' <summary>
    ''' Works the same way as the WC_StringValue overload, reading each item's Value member by late
    ''' binding.
    ''' </summary>
    Public Shared Function ConvertListToCommaSeperatedString(ListObject As List(Of WC_IntegerValue), Optional MakeSQLReadyString As Boolean = False) As String

        Dim s As String = ""

        Try

            Dim sb As StringBuilder = New StringBuilder

            For Each Obj As Object In ListObject
                If sb.Length = 0 Then
                    If MakeSQLReadyString Then
                        sb.Append("'" & Obj.Value.ToString.Replace("'", "''") & "'")
                    Else
                        sb.Append(Obj.Value.ToString)
                    End If

                Else
                    If MakeSQLReadyString Then
                        sb.Append(", '" & Obj.Value.ToString.Replace("'", "''") & "'")
                    Else
                        sb.Append("," & Obj.Value.ToString)
                    End If
                End If

            Next

            s = sb.ToString()

        Catch ex As System.Exception

            Throw ex

        End Try

        Return s

    End Function


    ''' <summary>
    ''' Converts a generic list to arraylist
    ''' </summary>
    ''' <param name="ListObject">The list to convert</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function ConvertListToArraylist(ListObject As List(Of Object)) As ArrayList

        ' Copies the same references in list order into a new ArrayList.
        Dim a As ArrayList = New ArrayList

        For Each obj In ListObject
            a.Add(obj)
        Next

        Return a

    End Function

    ''' <summary>
    ''' Always returns a one-element list holding obj cast to T; the cast throws
    ''' InvalidCastException when obj is not a T.
    ''' </summary>
    Public Shared Function ConvertObjectToListOfObject(Of T)(obj As Object) As List(Of T)


        Dim str As List(Of T) = New List(Of T)() From
    {
        CType(obj, T)
    }

        Return str

    End Function

    ''' <summary>
    ''' Not quite sure why I created this overload, since it serves no real purpose at the moment.
    ''' </summary>
    ''' <param name="ListObject">The List(Of String)</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function ConvertListOfStringToListOfObject(ListObject As List(Of String)) As List(Of Object)

        ' Copies each string reference into a new List(Of Object) in the same order.
        Dim al As List(Of Object) = New List(Of Object)

        For Each Obj In ListObject
            al.Add(Obj)
        Next

        Return al

    End Function

    ''' <summary>
    ''' Splits only on commas and trims every piece. "a, b,,c" gives {"a","b","","c"}, or
    ''' {"a","b","c"} with IgnoreBlankStrings. An empty input gives {""}, or an empty list with the
    ''' flag.
    ''' </summary>
    Public Shared Function ConvertCommaSeperatedStringToList(CommaSeperatedString As String, Optional ByVal IgnoreBlankStrings As Boolean = False) As List(Of String)

        Dim ws As New List(Of String)

        Try

            Dim arrSplit() As String

            arrSplit = CommaSeperatedString.Split(",".ToCharArray())

            For Each s As String In arrSplit

                If IgnoreBlankStrings Then
                    If s.Trim() <> "" Then
                        ws.Add(s.Trim())
                    End If
                Else
                    ws.Add(s.Trim())
                End If

            Next


        Catch ex As System.Exception

            Throw ex

        End Try

        Return ws

    End Function

    ''' <summary>
    ''' Pieces that IsNumeric rejects are dropped in both branches. A blank piece is never numeric,
    ''' so the flag does not change the result: "1, x,,3" gives {1, 3}.
    ''' </summary>
    Public Shared Function ConvertCommaSeperatedStringToListOfInteger(CommaSeperatedString As String, Optional ByVal IgnoreBlankStrings As Boolean = False) As List(Of Integer)

        Dim ls As New List(Of Integer)

        Try

            Dim arrSplit() As String

            arrSplit = CommaSeperatedString.Split(",".ToCharArray())

            For Each s As String In arrSplit
                If IgnoreBlankStrings Then
                    If s.Trim() <> "" Then
                        If IsNumeric(s.Trim()) Then
                            ' The trimmed text is converted to Integer implicitly. IsNumeric
                            ' accepts "2.5", which VB rounds to even, giving 2. A numeric value
                            ' outside the Integer range throws OverflowException.
                            ls.Add(s.Trim())
                        End If
                    End If
                Else
                    If IsNumeric(s.Trim()) Then
                        ls.Add(s.Trim())
                    End If
                End If

            Next


        Catch ex As System.Exception

            Throw ex

        End Try

        Return ls

    End Function

    ''' <summary>
    ''' Follows the same split, trim and blank rules as ConvertCommaSeperatedStringToList, wrapping
    ''' each kept piece in a new WC_StringValue.
    ''' </summary>
    Public Shared Function ConvertCommaSeperatedStringToListOfWC_StringValue(CommaSeperatedString As String, Optional ByVal IgnoreBlankStrings As Boolean = False) As List(Of WC_StringValue)

        Dim ws As New List(Of WC_StringValue)

        Try

            Dim arrSplit() As String

            arrSplit = CommaSeperatedString.Split(",".ToCharArray())

            For Each s As String In arrSplit

                If IgnoreBlankStrings Then
                    If s.Trim() <> "" Then
                        ws.Add(New WC_StringValue(s.Trim()))
                    End If
                Else
                    ws.Add(New WC_StringValue(s.Trim()))
                End If

            Next


        Catch ex As System.Exception

            Throw ex

        End Try

        Return ws

    End Function

    ''' <summary>
    ''' A shorter name with the same result as ConvertCommaSeperatedStringToListOfInteger.
    ''' </summary>
    Public Shared Function ConvertCSVToListOfInteger(CommaSeperatedString As String, Optional ByVal IgnoreBlankStrings As Boolean = False) As List(Of Integer)

        Return ConvertCommaSeperatedStringToListOfInteger(CommaSeperatedString, IgnoreBlankStrings)

    End Function

    ''' <summary>
    ''' A shorter name with the same result as ConvertArraylistToListOfString.
    ''' </summary>
    Public Shared Function ConvertArraylistToList(SourceArraylist As ArrayList, Optional ByVal IgnoreBlankStrings As Boolean = False) As List(Of String)

        Return ConvertArraylistToListOfString(SourceArraylist, IgnoreBlankStrings)

    End Function

    Public Shared Function ConvertArraylistToListOfString(SourceArraylist As ArrayList, Optional ByVal IgnoreBlankStrings As Boolean = False) As List(Of String)

        Dim s As New List(Of String)
        Dim d As String

        Try

            For Each o As Object In SourceArraylist
                ' Each element is converted to String by VB's implicit conversion, so an Integer 5
                ' becomes "5" before trimming.
                d = o
                If IgnoreBlankStrings Then
                    If d.Trim() <> "" Then
                        s.Add(d.Trim())
                    End If
                Else
                    s.Add(d.Trim())
                End If
            Next


        Catch ex As System.Exception

            Throw ex

        End Try

        Return s

    End Function

    Public Shared Function ConvertArraylistToListOfInteger(SourceArraylist As ArrayList, Optional ByVal IgnoreZeroValues As Boolean = False) As List(Of Integer)

        Dim s As New List(Of Integer)
        Dim d As Integer

        Try

            For Each o As Object In SourceArraylist
                ' Each element is converted to Integer implicitly: a string "7" becomes 7, and
                ' non-numeric text throws InvalidCastException. With IgnoreZeroValues, {0, 3, "0"}
                ' gives {3}.
                d = o
                If IgnoreZeroValues Then
                    If d <> 0 Then
                        s.Add(d)
                    End If
                Else
                    s.Add(d)
                End If
            Next

        Catch ex As System.Exception

            Throw ex

        End Try

        Return s

    End Function

    ''' <summary>
    ''' Copies each element reference into a List(Of Object) with no conversion.
    ''' </summary>
    Public Shared Function ConvertArraylistToListOfObject(SourceArraylist As ArrayList) As List(Of Object)

        Dim s As New List(Of Object)
        Dim d As Object

        Try

            For Each o As Object In SourceArraylist

                d = o
                s.Add(d)
                
            Next


        Catch ex As System.Exception

            Throw ex

        End Try

        Return s

    End Function


    Public Shared Function ConvertListToXML(Of T)(ObjectList As List(Of T), Optional ByVal PropertyNamesToSerialize As List(Of String) = Nothing, Optional ByVal IncludeXMLDeclaration As Boolean = False) As String

        ' Serialization is delegated to WC_DataStructureBase.ToXml with the list's runtime type
        ' and the optional property-name filter.
        Return WC_DataStructureBase.ToXml(ObjectList, ObjectList.GetType(), PropertyNamesToSerialize)

    End Function

    Public Shared Sub WriteListToXML(Of T)(ObjectList As List(Of T), FilePath As String, CacheMinutes As Integer, Optional ByVal IncludeXMLDeclaration As Boolean = False)


        ' HasCachedXMLVersion also deletes a stale file, so a write here always replaces either a
        ' missing or an expired file. A fresh file is left untouched, and the list passed in is
        ' then ignored.
        If HasCachedXMLVersion(FilePath, CacheMinutes) = False Then
            WC_DataStructureBase.ToXmlFile(ObjectList, ObjectList.GetType(), FilePath, Nothing)
        End If

    End Sub


    ''' <summary>
    ''' Writes to XmlFullPath through SaveListAsXml, but only inside a web request; otherwise it
    ''' throws.
    ''' </summary>
    Public Shared Sub CreateListAsXml(Of T)(ObjectList As List(Of T), PropertyNamesToSerialize As List(Of String), IncludeXMLDeclaration As Boolean, XmlFullPath As String)

        If HttpContext.Current IsNot Nothing Then
            SaveListAsXml(ObjectList, PropertyNamesToSerialize, XmlFullPath, IncludeXMLDeclaration)
        Else
            Throw New System.Exception("The GetListAsXMLFileLocation only works with a valid System.Web.HttpContext.")
        End If

    End Sub

    ''' <summary>
    ''' Without a file name, the name is derived from the raw URL. Names longer than 150 characters
    ''' all share TMP\tmp_search_overload.xml, which HasCachedXMLVersion never reports as fresh, so
    ''' that file is rewritten on each use.
    ''' </summary>
    Public Shared Function GetFullXMLFilePath(Optional ByVal XmlFileName As String = "") As String

        Dim XMLFileFolder As String = WC_ApplicationManager.ApplicationInstance.WebsiteRootRelativeTMPFolder
        Dim FullXMLPath As String

        If HttpContext.Current IsNot Nothing Then
            If XmlFileName = "" Then
                XmlFileName = GetLegalFileName(HttpContext.Current.Request.RawUrl)
            End If

            If XmlFileName.Length > 150 Then
                FullXMLPath = HttpContext.Current.Server.MapPath(XMLFileFolder & "\" & "tmp_search_overload.xml")
            Else
                FullXMLPath = HttpContext.Current.Server.MapPath(XMLFileFolder & "\" & XmlFileName & ".xml")
            End If


        Else
            Throw New System.Exception("The GetListAsXMLFileLocation only works with a valid System.Web.HttpContext.")
        End If

        Return FullXMLPath

    End Function


    Public Shared Function SaveListAsXml(Of T)(ObjectList As List(Of T), PropertyNamesToSerialize As List(Of String), RootRelativePathAndFileName As String, Optional ByVal IncludeXMLDeclaration As Boolean = False) As Object

        ' The XML is built in memory first and then written with append set to False, so any
        ' existing file is overwritten.
        Dim xml As String = ConvertListToXML(Of T)(ObjectList, PropertyNamesToSerialize, IncludeXMLDeclaration)

        My.Computer.FileSystem.WriteAllText(RootRelativePathAndFileName, xml, False)

    End Function

    ''' <summary>
    ''' Used to determine if a local cached version of an item list was fresh or it was time to retrieve the list again.
    ''' </summary>
    ''' <param name="FilePath">The filepath where the xml is expected</param>
    ''' <param name="CacheMinutes">The number of minutes</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function HasCachedXMLVersion(FilePath As String, CacheMinutes As Integer) As Boolean

        Dim HasFreshXML As Boolean = False

        Dim fi As System.IO.FileInfo = New System.IO.FileInfo(FilePath)

        If fi.Exists Then

            'FILE EXISTS
            'LETS SEE IF ITS STALE, IF SO, DELETE IT
            Dim CacheDeleteDate As DateTime = DateTime.Now.AddMinutes(-1 * CacheMinutes)

            ' The cutoff is the current local time minus CacheMinutes. With 30 minutes at 10:00
            ' the cutoff is 9:30: a file written at 9:20 is deleted, one written at 9:45 counts as
            ' fresh. A CacheMinutes of 0 treats any file written before now as stale.
            If CacheDeleteDate > fi.LastWriteTime Then
                'FILE IS OLDER
                Try
                    fi.Delete()
                Catch ex As System.Exception
                    ' A failed delete is rethrown with the file path prepended to the original
                    ' message.
                    Throw New System.Exception("Error deleting the cached file at " & FilePath & ".  " & ex.Message)
                End Try
            Else
                'FILE EXISTS AND IS FRESH
                HasFreshXML = True
            End If

        End If

        ' This runs after the age check, so a fresh overflow file is kept on disk but still
        ' reported as not fresh, forcing callers to rewrite it. ToLower makes the name match
        ' case-insensitive.
        If FilePath.ToLower.Contains("tmp_search_overload.xml") Then
            HasFreshXML = False
        End If

        Return HasFreshXML

    End Function

    ''' <summary>
    ''' Retrieves the full local file path for the XML that corresponds to the current URL.  Does not check if it exists.
    ''' </summary>
    ''' <returns></returns>
    Public Shared Function GetCachedXMLFullLocalPathFromCurrentURL(Optional ByVal XmlFileName As String = "") As String

        ' HttpContext.Current is used without a null check, so this works only inside a web
        ' request.
        Dim XMLFileFolder As String = WC_ApplicationManager.ApplicationInstance.WebsiteRootRelativeTMPFolder
        Dim Filename As String = ""
        Dim AbsoluteFullFilePath As String

        If XmlFileName <> "" Then
            Filename = XmlFileName
        Else
            Filename = GetLegalFileName(HttpContext.Current.Request.RawUrl)
        End If

        ' Folder plus name is cut to 255 characters before ".xml" is added. GetFullXMLFilePath
        ' instead switches to the overflow file above 150 characters, so the two methods can map
        ' the same long name to different paths.
        AbsoluteFullFilePath = HttpContext.Current.Server.MapPath(Left(XMLFileFolder & "\" & Filename, 255) & ".xml")

        Return AbsoluteFullFilePath

    End Function


    Public Shared Function CurrentURLHasCachedXML(ByVal CacheMinutes As Integer) As Boolean

        ' Combines path lookup with the freshness check, so a stale file for this URL is deleted
        ' as a side effect.
        Return HasCachedXMLVersion(GetCachedXMLFullLocalPathFromCurrentURL(""), CacheMinutes)

    End Function

    Public Shared Function CurrentURLHasCachedXML() As Boolean

        ' Unlike the overload that takes CacheMinutes, this checks only that the file exists,
        ' without checking its age or deleting anything.
        Dim XmlFilePath As String = GetCachedXMLFullLocalPathFromCurrentURL("")
        Dim fi As New System.IO.FileInfo(XmlFilePath)

        Return fi.Exists

    End Function

    Public Shared Function GetLegalFileName(ProposedFileName As String) As String

        Dim Filename As String = ""

        ' The path part, without its query string, is URL-encoded, and its dots are replaced with
        ' underscores.
        Dim fn As StringBuilder = New StringBuilder(HttpUtility.UrlEncode(WC_QueryStringHelper.GetURLWithoutQueryString(ProposedFileName)).Replace("/", "_").Replace(".", "_"))

        If WC_QueryStringHelper.URLHasQueryStringParameters(ProposedFileName) Then

            Dim i As Integer = 0
            Dim c As System.Collections.Specialized.NameValueCollection = WC_QueryStringHelper.GetQueryStringCollection(ProposedFileName)


            For Each qsItem As String In c


                'Skip additional cache backuster parameter to avoid user generated memory problems
                If qsItem.ToLower().Trim() = "updatecachedpage" Then
                    Continue For
                End If

                ' These cache-control keys are skipped, so a request with ?clearcache=1 maps to
                ' the same file name as the same request without it.
                If qsItem.ToLower().Trim() = "clearallcachedlayouts" Then
                    Continue For
                End If

                If qsItem.ToLower().Trim() = "clearcache" Then
                    Continue For
                End If

                ' Each kept parameter contributes its key's first letter, its value, and a running
                ' index. The index counts only kept keys. "?cat=5&page=2" appends "_c0_50_p1_21".
                Dim QSP As String = Microsoft.VisualBasic.Left(qsItem, 1) & i.ToString()
                Dim QSV As String

                ' The value is appended raw, with no encoding or character replacement, followed
                ' by the same index.
                QSV = c(qsItem).ToString & i.ToString

                fn.Append("_" & QSP & "_" & QSV)

                i += 1

            Next

        End If

        ' The server name is lowercased, dots and slashes become underscores, colons and "http"
        ' are removed, and the result is prefixed to the path-and-query part. For example
        ' "shop.local" becomes "shop_local". Filename is still "" at this point.
        Filename = HttpContext.Current.Request.ServerVariables("SERVER_NAME").ToLower().Replace("/", "_").Replace(".", "_").Replace(":", "").Replace("http", "") & Filename & fn.ToString()

        Return Filename

    End Function

    Public Shared Function ConvertXMLToList(Of T)(XMLFilePath As String) As List(Of T)


        ' Deserialization is delegated to WC_DataStructureBase with the type List(Of T), and the
        ' result is returned as that list.
        Return WC_DataStructureBase.FromXmlFile(XMLFilePath, GetType(List(Of T)))

    End Function

    Public Shared Function ConvertXMLTextToList(Of T)(XMLText As String) As List(Of T)


        ' Works the same as ConvertXMLToList, but reads from XML text in memory instead of a file.
        Return WC_DataStructureBase.FromXml(XMLText, GetType(List(Of T)))

    End Function


    ''' <summary>
    ''' Converts a list of any reference type to a datatable
    ''' </summary>
    ''' <returns></returns>
    Public Shared Function ConvertListToDataTable(list As Object) As DataTable

        ' Stays Nothing, and is returned as Nothing, when the argument's type is not generic.
        Dim table As DataTable = Nothing

        ' get list type
        Dim listType As Type = list.[GetType]()
        If listType.IsGenericType Then
            ' define table name from list is generic list
            ' get list item type
            Dim itemType As Type = listType.GetGenericArguments()(0)
            ' The table is named after the first generic argument, so a List(Of Product) yields a
            ' table named "ProductList".
            table = New DataTable(itemType.Name & "List")

            ' add columns to table for each member of item type that is either a field or property
            Dim members() As MemberInfo = itemType.GetMembers(BindingFlags.Public Or BindingFlags.Instance)

            ' One column is created per public instance property or field, typed as that member.
            ' Methods, events and other member kinds are skipped.
            For Each memberInfo As MemberInfo In members
                If memberInfo.MemberType = MemberTypes.[Property] Then
                    Dim propertyInfo As PropertyInfo = TryCast(memberInfo, PropertyInfo)
                    table.Columns.Add(propertyInfo.Name, propertyInfo.PropertyType)
                Else
                    If memberInfo.MemberType = MemberTypes.Field Then
                        Dim fieldInfo As FieldInfo = TryCast(memberInfo, FieldInfo)
                        table.Columns.Add(fieldInfo.Name, fieldInfo.FieldType)
                    End If
                End If
            Next

            ' populate table rows with list values
            Dim listObj As IList = TryCast(list, IList)
            ' Rows are filled in column order. Each column's member is looked up again by name,
            ' and the first member with that name is used.
            For Each item As Object In listObj
                ' Resets for each item so that row(i) lines up with the column at the same
                ' position.
                Dim i As Integer = 0

                Dim row As Object() = New Object(table.Columns.Count - 1) {}
                For Each column As DataColumn In table.Columns
                    Dim memberInfo As MemberInfo = itemType.GetMember(column.ColumnName)(0)

                    If memberInfo.MemberType = MemberTypes.[Property] Then
                        ' get value from property
                        Dim propertyInfo As PropertyInfo = TryCast(memberInfo, PropertyInfo)
                        row(i) = propertyInfo.GetValue(item, Nothing)
                    Else
                        If memberInfo.MemberType = MemberTypes.Field Then
                            ' get value from field
                            Dim fieldInfo As FieldInfo = TryCast(memberInfo, FieldInfo)
                            row(i) = fieldInfo.GetValue(item)
                        End If
                    End If

                    i += 1
                Next

                ' add row to table
                table.Rows.Add(row)
            Next
        End If

        Return table
    End Function

    ''' <summary>
    ''' Class to determine if a list can be converted into a comma seperated list..more for the error handling
    ''' </summary>
    ''' <param name="List"></param>
    ''' <returns></returns>
    Public Shared Function ConvertListToCSV(ByVal List As Object) As String

        ' Items are separated by a comma and a space, unlike the bare comma used by the unquoted
        ' ConvertListToCommaSeperatedString overloads.
        Dim s As String = String.Join(", ", List)

        Return s

    End Function

    Public Shared Function ConvertIntegerToListOfInteger(int As Integer) As List(Of Integer)

        ' Always returns a new list with exactly one element.
        Dim ls As New List(Of Integer) From {
        int
    }
        Return ls

    End Function

    Public Shared Function ConvertStringToListOfString(str As String) As List(Of String)

        Dim ls As New List(Of String)

        ' The result comes entirely from ConvertCommaSeperatedStringToList with blanks kept. "a,b"
        ' gives {"a","b"}, and text without commas gives a one-element list.
        Return ConvertCommaSeperatedStringToList(str, False)

    End Function
End Class
