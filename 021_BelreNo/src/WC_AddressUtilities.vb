' Builds US-style postal address text and checks ZIP codes and state names. The ASCII, HTML and
' mailing-label functions only choose a line break and an optional name line, then pass the fields
' to GetFullAddress_Multiline, which does all trimming and skipping of blank parts.
' GetValidUSStateCode maps free text to an upper-case abbreviation by scanning the name/value list
' from WC_StateListBuilder.
Imports System.Text

Public Class WC_AddressUtilities
    Public Shared Function GetFullAddress_MultiLine_ASCII(ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal ZipExt As String) As String
        Return GetFullAddress_Multiline(vbNewLine, Address1, Address2, City, State, Zip, ZipExt)
    End Function

    Public Shared Function GetFullAddress_MultiLine_HTML(ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal ZipExt As String) As String
        Return GetFullAddress_Multiline(WC_HTMLUtilities.GetHTMLLineBreak(), Address1, Address2, City, State, Zip, ZipExt)
    End Function

    Public Shared Function GetFullMailingLabelAddress_MultiLine(ByVal LineBreakChar As String, ByVal Name As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal ZipExt As String) As String
        Return Name & LineBreakChar & GetFullAddress_Multiline(LineBreakChar, Address1, Address2, City, State, Zip, ZipExt)
    End Function

    Public Shared Function GetFullMailingLabelAddress_MultiLine_ASCII(ByVal Name As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal ZipExt As String) As String
        Return Name & vbNewLine & GetFullAddress_Multiline(vbNewLine, Address1, Address2, City, State, Zip, ZipExt)
    End Function

    Public Shared Function GetFullMailingLabelAddress_MultiLine_ASCII(ByVal FirstName As String, ByVal LastName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal ZipExt As String) As String
        ' The name parts are joined by one space and then trimmed, so an empty FirstName yields
        ' just LastName with no leading space.
        Return (FirstName & " " & LastName).Trim() & vbNewLine & GetFullAddress_Multiline(vbNewLine, Address1, Address2, City, State, Zip, ZipExt)
    End Function

    Public Shared Function GetFullMailingLabelAddress_MultiLine_HTML(ByVal FirstName As String, ByVal LastName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal ZipExt As String) As String
        Return (FirstName & " " & LastName).Trim() & WC_HTMLUtilities.GetHTMLLineBreak() & GetFullAddress_Multiline(WC_HTMLUtilities.GetHTMLLineBreak(), Address1, Address2, City, State, Zip, ZipExt)
    End Function

    ''' <summary>
    ''' Every emitted line, the first included, is prefixed with LineBreakChar, and blank fields are
    ''' dropped after trimming; for example "1 Main", "", "Town", "ST", "12345", "6789" with
    ''' vbNewLine gives vbNewLine &amp; "1 Main" &amp; vbNewLine &amp; "Town, ST" &amp; vbNewLine
    ''' &amp; "12345-6789". Each argument must be non-Nothing because each one is trimmed.
    ''' </summary>
    Public Shared Function GetFullAddress_Multiline(ByVal LineBreakChar As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal ZipExt As String) As String
        Dim sb_Address As New StringBuilder("")

        If Address1.Trim <> "" Then

            sb_Address.Append(LineBreakChar & Address1.Trim)
            ' Address2 is only considered when Address1 is present, so a lone Address2 does not
            ' appear.
            If Address2.Trim <> "" Then sb_Address.Append(LineBreakChar & Address2.Trim)

        End If

        If City.Trim <> "" Then
            sb_Address.Append(LineBreakChar & City.Trim)
            ' State joins the city line after a comma; with no city it gets a line of its own.
            If State.Trim <> "" Then sb_Address.Append(", " & State.Trim)
        ElseIf State.Trim <> "" Then
            sb_Address.Append(LineBreakChar & State.Trim)
        End If
        If Zip.Trim <> "" Then sb_Address.Append(LineBreakChar & Zip.Trim)
        ' ZipExt is appended with a hyphen to whatever was written last, whether or not Zip was
        ' present.
        If ZipExt.Trim <> "" Then sb_Address.Append("-" & ZipExt.Trim)

        Return sb_Address.ToString()
    End Function

    ''' <summary>
    ''' Requires exactly five characters after trimming that parse to an integer from 1 to 99999;
    ''' "00000" parses to 0 and returns False, as does non-numeric text, because a failed TryParse
    ''' leaves testInt at 0.
    ''' </summary>
    Public Shared Function IsValidZipCode(ByVal ZipCode As String) As Boolean
        If ZipCode.Trim() <> "" AndAlso ZipCode.Trim().Length = 5 Then
            Dim testInt As Integer = 0
            Integer.TryParse(ZipCode, testInt)
            If testInt > 0 AndAlso testInt <= 99999 Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Same rule as IsValidZipCode, for a four-character extension in the range 1 to 9999.
    ''' </summary>
    Public Shared Function IsValidZipCodeExt(ByVal ZipCodeExt As String) As Boolean
        If ZipCodeExt.Trim() <> "" AndAlso ZipCodeExt.Trim().Length = 4 Then
            Dim testInt As Integer = 0
            Integer.TryParse(ZipCodeExt, testInt)
            If testInt > 0 AndAlso testInt <= 9999 Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function
	
	
    ''' <summary>
    ''' Returns "" for input shorter than two characters, when nothing matches, or when the first
    ''' match is an entry whose name contains "outside"; otherwise it returns the matched
    ''' abbreviation in upper case.
    ''' </summary>
    Public Shared Function GetValidUSStateCode(ByVal State As String) As String

        Dim state_lower_case As String = State.ToLower.Trim()
        Dim r_value As String = ""

        Dim scr As New WC_StateListBuilder()
        If state_lower_case.Length = 2 Then

            ''if value is 2 letters long then its probably the abbreviation which should be only length of 2
            For Each nv As WelviNo.WC_NameValue In WC_StateListBuilder.GetStateListFullNameWithAbbreviation(False)
                If nv.Value.ToLower <> state_lower_case Then Continue For
                ' A matching entry whose name contains "outside" ends the search and leaves the
                ' result empty.
                If nv.Name.ToLower.Contains("outside") Then Exit For
                r_value = nv.Value.ToUpper()
                Exit For
            Next

        ElseIf state_lower_case.Length > 2 Then
            For Each nv As WelviNo.WC_NameValue In WC_StateListBuilder.GetStateListFullNameWithAbbreviation(False)
                ' Longer text matches as a case-insensitive substring of the full name or as an
                ' exact abbreviation, and the first such entry in list order wins.
                If nv.Name.ToLower.Contains(state_lower_case) OrElse nv.Value.ToLower = state_lower_case Then
                    If nv.Name.ToLower.Contains("outside") Then Exit For
                    r_value = nv.Value.ToUpper
                    Exit For
                End If
            Next

        End If
        Return r_value

    End Function
	
	
End Class
