' Splits a full personal name on spaces into prefix, first name, middle initial, last name and
' suffix, using the number of pieces and two keyword checks to decide which piece goes where.
' ParseFullName clears and refills the private fields, so the properties show the result of the
' latest call, and it returns the same values in a Hashtable. IsPrefix and IsSuffix are consulted
' only for three- and four-piece names. It also derives a report name from the trimmed input and a
' "Last, First" form, and cuts each value to a fixed maximum length before returning it.
Option Strict On
Option Explicit On

Imports System.Globalization.CultureInfo

Public Class IG_NameParser

    Private mstr_FName As String
    Private mstr_LName As String
    Private mstr_MI As String
    Private mstr_Prefix As String
    Private mstr_Suffix As String
    ''' <summary>
    ''' Holds the trimmed input exactly as given, not rebuilt from the parsed parts.
    ''' </summary>
    Private mstr_ReportName As String
    ''' <summary>
    ''' Holds last name, comma, space, first name, e.g. "Smith, John"; for a one-piece name it
    ''' becomes "Smith, " because FName stays empty.
    ''' </summary>
    Private mstr_ASF As String

#Region "Properties"

    Public Property FName() As String
        Get
            FName = mstr_FName
        End Get
        Set(ByVal Value As String)
            mstr_FName = Value
        End Set
    End Property

    Public Property LName() As String
        Get
            LName = mstr_LName
        End Get
        Set(ByVal Value As String)
            mstr_LName = Value
        End Set
    End Property

    Public Property MI() As String
        Get
            MI = mstr_MI
        End Get
        Set(ByVal Value As String)
            mstr_MI = Value
        End Set
    End Property

    Public Property Prefix() As String
        Get
            Prefix = mstr_Prefix
        End Get
        Set(ByVal Value As String)
            mstr_Prefix = Value
        End Set
    End Property

    Public Property Suffix() As String
        Get
            Suffix = mstr_Suffix
        End Get
        Set(ByVal Value As String)
            mstr_Suffix = Value
        End Set
    End Property

    Public Property ReportName() As String
        Get
            ReportName = mstr_ReportName
        End Get
        Set(ByVal Value As String)
            mstr_ReportName = Value
        End Set
    End Property

    Public Property ASF() As String
        Get
            ASF = mstr_ASF
        End Get
        Set(ByVal Value As String)
            mstr_ASF = Value
        End Set
    End Property

#End Region

#Region "Constructors"

    Public Sub New()
        mstr_FName = ""
        mstr_LName = ""
        mstr_MI = ""
        mstr_Prefix = ""
        mstr_Suffix = ""
        mstr_ReportName = ""
        mstr_ASF = ""
        ' Replaces the culture of the whole calling thread, not just this object; the
        ' culture-sensitive ToUpper calls in IsPrefix and IsSuffix then use en-US casing rules.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
    End Sub

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Returns a Hashtable keyed by the private field names ("mstr_FName", "mstr_LName" and so on)
    ''' holding the same values the properties show afterwards. A Nothing argument fails at Trim
    ''' with a NullReferenceException.
    ''' </summary>
    Public Function ParseFullName(ByVal strFullName As String) As Hashtable

        Dim strName() As String
        Dim strField As String
        Dim intActualLength As Integer
        Dim ht_Return As New Hashtable

        ' Clears every field first so nothing from an earlier parse survives into the properties
        ' or the returned table.
        mstr_FName = "" : mstr_LName = "" : mstr_MI = "" : mstr_Prefix = "" : mstr_Suffix = "" : mstr_ReportName = "" : mstr_ASF = ""

        intActualLength = 0
        ' Splits on single spaces only, so consecutive inner spaces yield empty pieces and raise
        ' the count; "John  Smith" with two spaces gives three pieces: "John", "", "Smith". An
        ' empty or all-space input gives one empty piece.
        strName = strFullName.Trim.Split(" ".ToCharArray())
        Select Case strName.Length
            ' A single piece is taken as the last name; an empty input therefore leaves every part
            ' empty.
            Case 1
                mstr_LName = strName(0).Trim()
            Case 2
                mstr_FName = strName(0).Trim()
                mstr_LName = strName(1).Trim()
            Case 3
                ' The prefix check wins over the suffix check: "Dr John Jr" gives Prefix "Dr",
                ' FName "John", LName "Jr". Without either keyword the middle piece goes to MI,
                ' whatever its length.
                If IsPrefix(strName(0).Trim()) = True Then

                    mstr_Prefix = strName(0).Trim()
                    mstr_FName = strName(1).Trim()
                    mstr_LName = strName(2).Trim()

                ElseIf IsSuffix(strName(2).Trim()) = True Then

                    mstr_FName = strName(0).Trim()
                    mstr_LName = strName(1).Trim()
                    mstr_Suffix = strName(2).Trim()

                Else

                    mstr_FName = strName(0).Trim()
                    mstr_MI = strName(1).Trim()
                    mstr_LName = strName(2).Trim()

                End If
            ' Only a leading prefix is tested here; when there is none the fourth piece is stored
            ' as the suffix without checking it, so "Mary Ann Van Buren" gives FName "Mary", MI
            ' "Ann", LName "Van", Suffix "Buren".
            Case 4
                If IsPrefix(strName(0).Trim()) = True Then
                    ' With a prefix, the last piece decides: "Mr John Smith Jr" fills Suffix,
                    ' while "Mr John Q Smith" puts "Q" in MI.
                    If IsSuffix(strName(3).Trim()) = True Then

                        mstr_Prefix = strName(0).Trim()
                        mstr_FName = strName(1).Trim()
                        mstr_LName = strName(2).Trim()
                        mstr_Suffix = strName(3).Trim()

                    Else

                        mstr_Prefix = strName(0).Trim()
                        mstr_FName = strName(1).Trim()
                        mstr_MI = strName(2).Trim()
                        mstr_LName = strName(3).Trim()

                    End If
                Else

                    mstr_FName = strName(0).Trim()
                    mstr_MI = strName(1).Trim()
                    mstr_LName = strName(2).Trim()
                    mstr_Suffix = strName(3).Trim()

                End If
            Case 5

                'A five-piece full name is taken as prefix, first name, middle initial, last name and suffix

                mstr_Prefix = strName(0).Trim()
                mstr_FName = strName(1).Trim()
                mstr_MI = strName(2).Trim()
                mstr_LName = strName(3).Trim()
                mstr_Suffix = strName(4).Trim()

            ' Reached for six or more pieces; the parts stay empty, but ReportName still gets the
            ' full text and ASF becomes ", ".
            Case Else

                'Should never happen - invalid name

                mstr_FName = ""
                mstr_LName = ""
                mstr_MI = ""
                mstr_Prefix = ""
                mstr_Suffix = ""

        End Select

        mstr_ReportName = strFullName.Trim()
        ' ASF is built before the length limits below, so it uses the untruncated names and is
        ' then cut to 150 characters on its own.
        mstr_ASF = mstr_LName & ", " & mstr_FName

        'Field length verification

        If mstr_FName.Length > 100 Then mstr_FName = mstr_FName.Substring(0, 100)
        If mstr_LName.Length > 100 Then mstr_LName = mstr_LName.Substring(0, 100)
        If mstr_MI.Length > 10 Then mstr_MI = mstr_MI.Substring(0, 10)
        If mstr_Prefix.Length > 10 Then mstr_Prefix = mstr_Prefix.Substring(0, 10)
        If mstr_Suffix.Length > 10 Then mstr_Suffix = mstr_Suffix.Substring(0, 10)
        If mstr_ReportName.Length > 150 Then mstr_ReportName = mstr_ReportName.Substring(0, 150)
        If mstr_ASF.Length > 150 Then mstr_ASF = mstr_ASF.Substring(0, 150)

        ' Callers must read the table with these exact field-name strings; the seven keys are
        ' fixed and distinct, so Add never meets a duplicate.
        ht_Return.Add("mstr_FName", mstr_FName)
        ht_Return.Add("mstr_LName", mstr_LName)
        ht_Return.Add("mstr_MI", mstr_MI)
        ht_Return.Add("mstr_Prefix", mstr_Prefix)
        ht_Return.Add("mstr_Suffix", mstr_Suffix)
        ht_Return.Add("mstr_ReportName", mstr_ReportName)
        ht_Return.Add("mstr_ASF", mstr_ASF)

        Return ht_Return

    End Function

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Removes every period, then trims and upper-cases the word and matches it against a fixed
    ''' list of titles, so "dr.", "Dr" and "DR." all match.
    ''' </summary>
    Private Function IsPrefix(ByVal StringToCheck As String) As Boolean

        Try

            StringToCheck = StringToCheck.Replace(".", "")

            If StringToCheck.Trim.ToUpper = "MR" Or
                   StringToCheck.Trim.ToUpper = "MRS" Or
                   StringToCheck.Trim.ToUpper = "MS" Or
                   StringToCheck.Trim.ToUpper = "MISS" Or
                   StringToCheck.Trim.ToUpper = "DR" Or
                   StringToCheck.Trim.ToUpper = "DOCTOR" Or
                   StringToCheck.Trim.ToUpper = "MASTER" Or
                   StringToCheck.Trim.ToUpper = "FATHER" Or
                   StringToCheck.Trim.ToUpper = "FR" Or
                   StringToCheck.Trim.ToUpper = "PASTOR" Or
                   StringToCheck.Trim.ToUpper = "REV" Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception

            Throw ex

        End Try

    End Function

    ''' <summary>
    ''' Periods are removed before comparison as in IsPrefix, so "Jr." and "Ph.D." match "JR" and
    ''' "PHD"; the list covers roman numerals II to V and professional letters.
    ''' </summary>
    Private Function IsSuffix(ByVal StringToCheck As String) As Boolean

        Try

            StringToCheck = StringToCheck.Replace(".", "")

            If StringToCheck.Trim.ToUpper = "JR" Or
                   StringToCheck.Trim.ToUpper = "JUNIOR" Or
                   StringToCheck.Trim.ToUpper = "SR" Or
                   StringToCheck.Trim.ToUpper = "SENIOR" Or
                   StringToCheck.Trim.ToUpper = "ESQ" Or
                   StringToCheck.Trim.ToUpper = "ESQUIRE" Or
                   StringToCheck.Trim.ToUpper = "II" Or
                   StringToCheck.Trim.ToUpper = "III" Or
                   StringToCheck.Trim.ToUpper = "IV" Or
                   StringToCheck.Trim.ToUpper = "V" Or
                   StringToCheck.Trim.ToUpper = "MD" Or
                   StringToCheck.Trim.ToUpper = "PHD" Or
                   StringToCheck.Trim.ToUpper = "MBA" Or
                   StringToCheck.Trim.ToUpper = "MB" Or
                   StringToCheck.Trim.ToUpper = "DVM" Or
                   StringToCheck.Trim.ToUpper = "DDS" Or
                   StringToCheck.Trim.ToUpper = "D.D.S." Or
                   StringToCheck.Trim.ToUpper = "D.C." Or
                   StringToCheck.Trim.ToUpper = "CLI" Or
                   StringToCheck.Trim.ToUpper = "O.D." Or
                   StringToCheck.Trim.ToUpper = "DMD" Or
                   StringToCheck.Trim.ToUpper = "ND" Or
                   StringToCheck.Trim.ToUpper = "HMD" Or
                   StringToCheck.Trim.ToUpper = "CFP" Or
                   StringToCheck.Trim.ToUpper = "DPM" Or
                   StringToCheck.Trim.ToUpper = "FACS" Or
                   StringToCheck.Trim.ToUpper = "EA" Or
                   StringToCheck.Trim.ToUpper = "CPA" Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception

            Throw ex

        End Try

    End Function

#End Region

End Class
