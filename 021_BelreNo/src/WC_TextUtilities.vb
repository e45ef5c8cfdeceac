Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>
''' Small text helpers: character tests for settings values, digit extraction for phone numbers,
''' random names for logs, and HTML-to-text.
''' </summary>
Public Class WC_TextUtilities

    Private Shared ReadOnly mobj_Random As New Random()
    Private Shared ReadOnly mobj_RandomLock As New Object

    Private Sub New()
    End Sub

#Region "Character tests"

    ''' <summary>
    ''' True when the text is not empty and holds only the digits 0-9.
    ''' </summary>
    Public Shared Function IsOnlyNumericCharacters(ByVal Text As String) As Boolean
        If Text Is Nothing OrElse Text = "" Then Return False
        Return Text.All(Function(c) c >= "0"c AndAlso c <= "9"c)
    End Function

    ''' <summary>
    ''' True when the text reads as a decimal number (an optional sign, digits and one point).
    ''' </summary>
    Public Shared Function IsOnlyDecimalCharacters(ByVal Text As String) As Boolean
        If Text Is Nothing Then Return False
        Return Regex.IsMatch(Text.Trim, "^[-+]?(\d+\.?\d*|\.\d+)$")
    End Function

    Public Shared Function IsOnlyBooleanCharacters(ByVal Text As String) As Boolean
        If Text Is Nothing Then Return False
        Dim strText As String = Text.Trim.ToLower
        Return strText = "true" OrElse strText = "false"
    End Function

    Public Shared Function IsOnlyDateCharacters(ByVal Text As String) As Boolean
        If Text Is Nothing OrElse Text.Trim = "" Then Return False
        Dim dte As Date
        Return Date.TryParse(Text.Trim, dte)
    End Function

    ''' <summary>
    ''' True for a CSS hex colour: "#" and 3 or 6 hex digits.
    ''' </summary>
    Public Shared Function IsHexColor(ByVal Text As String) As Boolean
        If Text Is Nothing Then Return False
        Return Regex.IsMatch(Text.Trim, "^#([0-9a-fA-F]{3}|[0-9a-fA-F]{6})$")
    End Function

#End Region

#Region "Extraction"

    Public Shared Function GetStringWithOnlyNumbers(ByVal Text As String) As String
        If Text Is Nothing Then Return ""
        Return New String(Text.Where(Function(c) c >= "0"c AndAlso c <= "9"c).ToArray)
    End Function

    Public Shared Function RemoveNonNumericCharacters(ByVal Text As String) As String
        Return GetStringWithOnlyNumbers(Text)
    End Function

    ''' <summary>
    ''' The text before its first letter (all of it when it holds no letter).
    ''' </summary>
    Public Shared Function GetStringBeforeFirstLetter(ByVal Text As String) As String
        If Text Is Nothing Then Return ""
        For i As Integer = 0 To Text.Length - 1
            If Char.IsLetter(Text(i)) Then Return Text.Substring(0, i)
        Next
        Return Text
    End Function

    ''' <summary>
    ''' The text after its last letter ("" when it holds no letter).
    ''' </summary>
    Public Shared Function GetStringAfterLastLetter(ByVal Text As String) As String
        If Text Is Nothing Then Return ""
        For i As Integer = Text.Length - 1 To 0 Step -1
            If Char.IsLetter(Text(i)) Then Return Text.Substring(i + 1)
        Next
        Return ""
    End Function

    ''' <summary>
    ''' The text without its last character.
    ''' </summary>
    Public Shared Function GetStringBeforeLastCharacter(ByVal Text As String) As String
        If Text Is Nothing OrElse Text.Length = 0 Then Return ""
        Return Text.Substring(0, Text.Length - 1)
    End Function

    Public Shared Function GetProperPhoneFromString(ByVal Phone As String) As String
        Return WC_PhoneUtilities.GetProperPhoneFromString(Phone)
    End Function

    ''' <summary>
    ''' The date the text holds; Date.MinValue when it holds none.
    ''' </summary>
    Public Shared Function GetDateFromString(ByVal Text As String) As Date
        Dim dte As Date
        If Text IsNot Nothing AndAlso Date.TryParse(Text.Trim, dte) Then Return dte
        Return Date.MinValue
    End Function

#End Region

#Region "Conversion"

    ''' <summary>
    ''' Upper-case letters and digits, Length characters long.
    ''' </summary>
    Public Shared Function GetRandomString(ByVal Length As Integer) As String
        Const strChars As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789"
        Dim sb As New StringBuilder(Length)
        SyncLock mobj_RandomLock
            For i As Integer = 1 To Length
                sb.Append(strChars(mobj_Random.Next(strChars.Length)))
            Next
        End SyncLock
        Return sb.ToString
    End Function

    ''' <summary>
    ''' Plain text from HTML: line breaks for br, p, div and li; tags, scripts and styles dropped;
    ''' entities decoded.
    ''' </summary>
    Public Shared Function HtmlToText(ByVal HTML As String) As String
        If HTML Is Nothing Then Return ""
        Dim strText As String = Regex.Replace(HTML, "<(script|style)[^>]*>.*?</\1>", "", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        strText = Regex.Replace(strText, "<br\s*/?>|</p>|</div>|</li>|</tr>", vbCrLf, RegexOptions.IgnoreCase)
        strText = Regex.Replace(strText, "<[^>]+>", "")
        strText = System.Net.WebUtility.HtmlDecode(strText)
        Return strText.Trim
    End Function

    ''' <summary>
    ''' Undoes the doubling of single quotes that SQL text needs, in every writable String
    ''' property of the object. The same object is returned.
    ''' </summary>
    Public Shared Function RemoveSQLFriendlySingleQuotesFromObject(Of T)(ByVal Obj As T) As T
        If Obj Is Nothing Then Return Obj
        For Each prop As Reflection.PropertyInfo In Obj.GetType.GetProperties(Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
            If prop.PropertyType Is GetType(String) AndAlso prop.CanRead AndAlso prop.CanWrite AndAlso prop.GetIndexParameters.Length = 0 Then
                Dim strValue As String = CType(prop.GetValue(Obj, Nothing), String)
                If strValue IsNot Nothing AndAlso strValue.Contains("''") Then
                    prop.SetValue(Obj, strValue.Replace("''", "'"), Nothing)
                End If
            End If
        Next
        Return Obj
    End Function

#End Region

End Class
