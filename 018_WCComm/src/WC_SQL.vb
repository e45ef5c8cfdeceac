' Screens SQL text for data-changing or administrative keywords and for statement separators,
' ignoring anything inside single-quoted literals. IsValidSQL first strips quoted content, then
' looks for blocked tokens by case-insensitive substring search. It returns False at the first
' token found and records that token in InvalidCharacter. AllowSQLSetCommand decides whether SET
' is blocked and must be set before the call.
Imports System
Imports System.Collections

Public Class WC_SQL

#Region " Local Variable Declaration "

    ''' <summary>
    ''' Holds the upper-cased token from the last failing IsValidSQL call. A passing call does not
    ''' clear it, so it can still hold an earlier value.
    ''' </summary>
    Private mstr_InvalidCharacter As String = ""
    Private mbol_AllowSQLSetCommand As Boolean = True

#End Region

#Region " Properties "

    Public Property InvalidCharacter() As String
        Get
            Return mstr_InvalidCharacter
        End Get

        Set(ByVal Value As String)
            mstr_InvalidCharacter = Value
        End Set
    End Property

    Public Property AllowSQLSetCommand() As Boolean
        Get
            Return mbol_AllowSQLSetCommand
        End Get

        Set(ByVal Value As Boolean)
            mbol_AllowSQLSetCommand = Value
        End Set
    End Property

#End Region

#Region " Checks For Invalid SQL Commands "
    Public Function IsValidSQL(ByVal SQLText As String) As Boolean
        Dim bol_Valid As Boolean = True
        Dim list_InvalidChars As ArrayList
        Dim str_InvalidChar As String
        Dim str_CleanSQLText As String = ""
        Dim cycleIterator As Integer = 0
        Dim bol_IsInString As Boolean = False

        Try


            ' Matching is by plain substring, so a keyword also matches inside a longer word
            ' ending in it, e.g. "USE " inside "CAUSE ". UPDATE and INSERT need a leading space,
            ' so their CRLF entries are what catch them at the start of a line.
            list_InvalidChars = New ArrayList
            list_InvalidChars.Add("CREATE ")
            list_InvalidChars.Add(vbCrLf & "CREATE ")
            list_InvalidChars.Add(" UPDATE ")
            list_InvalidChars.Add(vbCrLf & "UPDATE ")
            list_InvalidChars.Add(" INSERT ")
            list_InvalidChars.Add(vbCrLf & "INSERT ")
            list_InvalidChars.Add("DELETE ")
            list_InvalidChars.Add(vbCrLf & "DELETE ")
            list_InvalidChars.Add("DROP ")
            list_InvalidChars.Add(vbCrLf & "DROP ")
            list_InvalidChars.Add("ALTER ")
            list_InvalidChars.Add(vbCrLf & "ALTER ")
            list_InvalidChars.Add("GRANT ")
            list_InvalidChars.Add(vbCrLf & "GRANT ")
            list_InvalidChars.Add("EXEC ")
            list_InvalidChars.Add(vbCrLf & "EXEC ")
            list_InvalidChars.Add("DENY ")
            list_InvalidChars.Add(vbCrLf & "DENY ")
            list_InvalidChars.Add("CHANGE ")
            list_InvalidChars.Add(vbCrLf & "CHANGE ")
            list_InvalidChars.Add("MODIFY ")
            list_InvalidChars.Add(vbCrLf & "MODIFY ")
            list_InvalidChars.Add("RENAME ")
            list_InvalidChars.Add(vbCrLf & "RENAME ")
            list_InvalidChars.Add("LOAD ")
            list_InvalidChars.Add(vbCrLf & "LOAD ")
            list_InvalidChars.Add("REVOKE ")
            list_InvalidChars.Add(vbCrLf & "REVOKE ")
            list_InvalidChars.Add("REPLACE ")
            list_InvalidChars.Add(vbCrLf & "REPLACE ")
            ' SET is blocked only when AllowSQLSetCommand is False, and it defaults to True.
            If mbol_AllowSQLSetCommand = False Then
                list_InvalidChars.Add("SET ")
                list_InvalidChars.Add(vbCrLf & "SET ")
            End If
            list_InvalidChars.Add("SHOW ")
            list_InvalidChars.Add(vbCrLf & "SHOW ")
            list_InvalidChars.Add("UNLOCK ")
            list_InvalidChars.Add(vbCrLf & "UNLOCK ")
            list_InvalidChars.Add("LOCK ")
            list_InvalidChars.Add(vbCrLf & "LOCK ")
            list_InvalidChars.Add("USE ")
            list_InvalidChars.Add(vbCrLf & "USE ")
            list_InvalidChars.Add(";")
            list_InvalidChars.Add(vbCrLf & ";")
            list_InvalidChars.Add("--")
            list_InvalidChars.Add(vbCrLf & "--")

            ' Each quote toggles the in-string flag, and quotes plus everything between them are
            ' dropped. Example: WHERE N = 'a;b' leaves "WHERE N = ", so the semicolon inside the
            ' literal is not matched. A doubled '' toggles off and on again, so escaped quotes
            ' stay inside the literal. An unclosed quote drops the rest of the text.
            For Each ch As Char In SQLText.ToCharArray
                If ch.ToString = "'" Then
                    If bol_IsInString = False Then
                        bol_IsInString = True
                    Else
                        bol_IsInString = False
                    End If
                Else
                    If bol_IsInString = True Then
                    Else
                        str_CleanSQLText = str_CleanSQLText + ch.ToString
                    End If
                End If
                cycleIterator = cycleIterator + 1
            Next


            ' The list is checked in order and the first hit wins, so with "DROP x; --" the
            ' recorded token is "DROP ", not ";".
            For Each str_InvalidChar In list_InvalidChars
                If (str_CleanSQLText.ToUpper.IndexOf(str_InvalidChar.ToUpper) >= 0) Then
                    mstr_InvalidCharacter = str_InvalidChar.ToUpper
                    bol_Valid = False
                    Exit For
                End If
            Next

        Catch ex As Exception
            Throw ex
        End Try

        Return bol_Valid

    End Function

#End Region

End Class
