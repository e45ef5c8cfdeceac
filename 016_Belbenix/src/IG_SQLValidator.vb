Option Explicit On 
Option Strict On
Imports System.Globalization

Public Class IG_SQLValidator
    '-------------------------------------------------------------------------------
    ' Used as a Helper Function to Validate that User is not Trying
    ' to perform a SQL Injection Attack.  Their Text Field must not be
    ' a Reserved Word, yet used for querying Data
    '-------------------------------------------------------------------------------


    Private mstr_InvalidCharacter As String
    ' Find Out what was Invalid (makes it easier to write a custom message 
    ' that says what was bad in someone's text)
    Public Property InvalidCharacter() As String
        Get
            InvalidCharacter = mstr_InvalidCharacter
        End Get
        Set(ByVal Value As String)
            mstr_InvalidCharacter = Value
        End Set
    End Property

    ' Constructor
    Public Sub New()
        mstr_InvalidCharacter = ""
        Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub

    Public Function IsValidSQL(ByVal SQLText As String) As Boolean

        Dim bSuccessful As Boolean = True

        Try

            ' Add Some SQL Keywords (Commonly used for SQL Attacks...)

            Dim al_specialarray2 As New ArrayList
            Dim al_usedarr As New ArrayList

            ' Ad some KEYWORDS to the KEYWORDSearch array
            al_specialarray2.Add("CREATE ")
            al_specialarray2.Add("UPDATE ")
            al_specialarray2.Add("INSERT ")
            al_specialarray2.Add("DELETE ")
            al_specialarray2.Add("DROP ")
            al_specialarray2.Add("ALTER ")
            al_specialarray2.Add("GRANT ")
            al_specialarray2.Add("EXEC ")
            al_specialarray2.Add("DENY ")
            al_specialarray2.Add("CHANGE ")
            al_specialarray2.Add("MODIFY ")
            al_specialarray2.Add("RENAME ")
            al_specialarray2.Add("LOAD ")
            al_specialarray2.Add("REVOKE ")
            al_specialarray2.Add("REPLACE ")

            ' additional keywords
            al_specialarray2.Add("SET ")
            al_specialarray2.Add("Show ")
            al_specialarray2.Add("UNLOCK ")
            al_specialarray2.Add("LOCK ")
            al_specialarray2.Add("USE ")


            Dim IsInsideQuotes As Boolean = False
            Dim CharCounter As Integer = 0
            Dim ModifiedText As String = ""
            Dim c As Char

            ' ONLY Consider TEXT OUTSIDE of QUOTES (any QUOTES )
            For Each c In SQLText.ToCharArray
                If c.ToString = "'" Then
                    If IsInsideQuotes = False Then
                        IsInsideQuotes = True
                    Else
                        IsInsideQuotes = False
                    End If
                Else
                    If IsInsideQuotes = True Then
                        ' DO NOTHING! 
                    Else
                        ' SOME CHARACTER WASNT IN QUotes, So ADD it to the MODIFIED Text!
                        ModifiedText = ModifiedText + c.ToString
                    End If
                End If
                CharCounter = CharCounter + 1
            Next


            ' Now Search the MODIFIED TEXT Only for The SQL KEYWORDS

            Dim sc As String
            For Each sc In al_specialarray2
                If ModifiedText.ToUpper.IndexOf(sc.ToUpper) >= 0 Then
                    mstr_InvalidCharacter = sc.ToUpper
                    bSuccessful = False
                    Throw New Exception(sc & " is a reserved SQL keyword that is not allowed.  Please use a different SQL keyword.")
                End If
            Next

        Catch ex As Exception
            Throw ex

        End Try

        Return bSuccessful
    End Function
End Class
