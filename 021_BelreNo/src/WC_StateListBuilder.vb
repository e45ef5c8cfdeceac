Imports WelviNo

''' <summary>
''' The US states (and DC) by full name with their postal abbreviation, for pick lists and for
''' turning a written state into its code.
''' </summary>
Public Class WC_StateListBuilder

    Private Shared ReadOnly mstr_USStates As String(,) = {
        {"Alabama", "AL"}, {"Alaska", "AK"}, {"Arizona", "AZ"}, {"Arkansas", "AR"}, {"California", "CA"},
        {"Colorado", "CO"}, {"Connecticut", "CT"}, {"Delaware", "DE"}, {"District of Columbia", "DC"},
        {"Florida", "FL"}, {"Georgia", "GA"}, {"Hawaii", "HI"}, {"Idaho", "ID"}, {"Illinois", "IL"},
        {"Indiana", "IN"}, {"Iowa", "IA"}, {"Kansas", "KS"}, {"Kentucky", "KY"}, {"Louisiana", "LA"},
        {"Maine", "ME"}, {"Maryland", "MD"}, {"Massachusetts", "MA"}, {"Michigan", "MI"},
        {"Minnesota", "MN"}, {"Mississippi", "MS"}, {"Missouri", "MO"}, {"Montana", "MT"},
        {"Nebraska", "NE"}, {"Nevada", "NV"}, {"New Hampshire", "NH"}, {"New Jersey", "NJ"},
        {"New Mexico", "NM"}, {"New York", "NY"}, {"North Carolina", "NC"}, {"North Dakota", "ND"},
        {"Ohio", "OH"}, {"Oklahoma", "OK"}, {"Oregon", "OR"}, {"Pennsylvania", "PA"},
        {"Rhode Island", "RI"}, {"South Carolina", "SC"}, {"South Dakota", "SD"}, {"Tennessee", "TN"},
        {"Texas", "TX"}, {"Utah", "UT"}, {"Vermont", "VT"}, {"Virginia", "VA"}, {"Washington", "WA"},
        {"West Virginia", "WV"}, {"Wisconsin", "WI"}, {"Wyoming", "WY"}}

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Name "Alabama (AL)" style entries when IncludeAbbreviationInName, else the plain name; the
    ''' value is the abbreviation. The list ends with "Outside USA" (value "").
    ''' </summary>
    Public Shared Function GetStateListFullNameWithAbbreviation(ByVal IncludeAbbreviationInName As Boolean) As List(Of WC_NameValue)
        Dim lst As New List(Of WC_NameValue)
        For i As Integer = 0 To mstr_USStates.GetLength(0) - 1
            Dim strName As String = mstr_USStates(i, 0)
            If IncludeAbbreviationInName Then strName &= " (" & mstr_USStates(i, 1) & ")"
            lst.Add(New WC_NameValue(strName, mstr_USStates(i, 1)))
        Next
        lst.Add(New WC_NameValue("Outside USA", ""))
        Return lst
    End Function

End Class
