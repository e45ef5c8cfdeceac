Imports System.Text.RegularExpressions


Public Class WC_SQL

    Private mstr_InvalidCharacter As String = ""

    Property InvalidCharacter() As String
        Get
            Return mstr_InvalidCharacter
        End Get
        Set(ByVal Value As String)
            mstr_InvalidCharacter = Value
        End Set
    End Property

    Private mbol_AllowSQLSetCommand As Boolean = True

    Property AllowSQLSetCommand() As Boolean
        Get
            Return mbol_AllowSQLSetCommand
        End Get
        Set(ByVal Value As Boolean)
            mbol_AllowSQLSetCommand = Value
        End Set
    End Property

    Private mbol_AllowUpdateInsert As Boolean = False
    ''' <summary>
    ''' Allows Update Statement to modify any Table in Database.
    ''' </summary>
    Property AllowUpdateInsert() As Boolean
        Get
            Return mbol_AllowUpdateInsert
        End Get
        Set(ByVal Value As Boolean)
            mbol_AllowUpdateInsert = Value
        End Set
    End Property

    ''' <summary>
    ''' Checks whether SQL declares a varchar variable and executes it.
    ''' </summary>
    ''' <param name="SQLText">SQL Statement to be check.</param>
    ''' <returns>True if SQL matches the pattern.</returns>
    ''' <remarks></remarks>
    Public Function SqlIsInjectionAttack(ByVal SQLText As String) As Boolean
        ' Percent signs between the letters of a keyword are allowed.
        Dim str_Pattern As String = _
        "[dD][\%]*[eE][\%]*[cC][\%]*[lL][\%]*[aA][\%]*[rR][\%]*[eE][\s\S]*" & _
        "[@][a-zA-Z0-9_]+[\s\S]*[nN]*[\%]*[vV][\%]*[a][\%]*[rR][\%]*[cC][\%]*" & _
        "[hH][\%]*[aA][\%]*[rR][\s\S]*[eE][\%]*[xX][\%]*[eE][\%]*[cC][\s\S]*"
        Dim obj_Regex As Regex = New Regex(str_Pattern, RegexOptions.IgnoreCase)
        Return obj_Regex.IsMatch(SQLText)
    End Function

    ''' <summary>
    ''' Checks SQL for schema changes, permission changes, database loads, dynamic execution and data changes.
    ''' </summary>
    ''' <param name="SQLText">SQL Statement to be check.</param>
    ''' <returns>False if SQL contains a risky statement.</returns>
    ''' <remarks></remarks>
    Public Function IsValidSQL(ByVal SQLText As String) As Boolean
        Dim bol_Return As Boolean = True
        Dim str_Pattern As String

        Try
            ' This pattern matches database creation, which is inherently risky.
            str_Pattern = _
                "((?:" & _
                "\balter\b|" & _
                "\bcreate\b|" & _
                "\bdrop\b" & _
                ")(?:(?:(?:[-'/\*]+.+?)*|\s)*)+(?:" & _
                "\bdatabase\b|" & _
                "\bdefault\b|" & _
                "\bfunction\b|" & _
                "\bindex\b|" & _
                "\bprocedure\b|" & _
                "\brule\b|" & _
                "\bschema\b|" & _
                "\bstatistics\b|" & _
                "\btable\b|" & _
                "\btrigger\b|" & _
                "\bview" & _
                "\b))"
            For Each f_Matches As Match In Regex.Matches(SQLText, str_Pattern, RegexOptions.IgnoreCase)
                Return False
            Next

            ' This pattern matches database-, table-level permissions, 
            'which are inherently risky.
            str_Pattern = _
                "((?:" & _
                "\bdeny\b|" & _
                "\bgrant\b|" & _
                "\brevoke\b" & _
                ")(?:(?:(?:[-'/\*]+.+?)*|\s)*)+(?:" & _
                "\bcreate\b|" & _
                "\bbackup" & _
                "\b))"
            For Each f_Matches As Match In Regex.Matches(SQLText, str_Pattern, RegexOptions.IgnoreCase)
                Return False
            Next

            ' This pattern matches database loading, which is inherently risky.
            str_Pattern = _
                "(\bload\b(?:(?:(?:[-'/\*]+.+?)*|\s)*)+(?:" & _
                "\bdatabase\b|" & _
                "\btransaction\b|" & _
                "\bheaderonly" & _
                "\b))"
            For Each f_Matches As Match In Regex.Matches(SQLText, str_Pattern, RegexOptions.IgnoreCase)
                Return False
            Next

            ' This pattern matches possible execution of database commands and alerts.
            str_Pattern = _
                "\bexec\(@\b|" &
                "\bexecute\(@\b"
            For Each f_Matches As Match In Regex.Matches(SQLText, str_Pattern, RegexOptions.IgnoreCase)
                Return False
            Next

            ' This pattern matches Update, Delete and Insert statements, which writes to back end SQL Database.
            str_Pattern = _
                "(\bdelete\b|" & _
                "\binsert\b|" & _
                "\bupdate\b)"
            For Each f_Matches As Match In Regex.Matches(SQLText, str_Pattern, RegexOptions.IgnoreCase)
                If Me.mbol_AllowUpdateInsert = False Then
                    Return False
                Else
                    Dim bol_InvalidTable As Boolean = False
                    Dim List_SqlTables As New List(Of String)
                    Dim SF_Data As New WC_Data("")
                    Dim str_Sql As String = "SELECT TABLE_NAME FROM INFORMATION_SCHEMA.TABLES WITH(NOLOCK) WHERE TABLE_TYPE = 'BASE TABLE' "
                    Try
                        SF_Data.OpenDataReader(str_Sql, CommandType.Text, Nothing)
                        While SF_Data.DataReader.Read
                            List_SqlTables.Add(SF_Data.DataReader.GetString(0).ToUpper)
                        End While
                    Catch ex As Exception
                        Throw ex
                    Finally
                        SF_Data.Dispose()
                    End Try
                    For Each str_SqlTable As String In List_SqlTables
                        If SQLText.ToUpper.Contains(str_SqlTable) Then
                            bol_InvalidTable = True
                        End If
                    Next
                    If bol_InvalidTable Then
                        If SQLText.ToUpper.StartsWith("DELETE") And SQLText.ToUpper.Contains("FROM") And SQLText.ToUpper.Contains("WHERE") Then
                            Return True
                        ElseIf SQLText.ToUpper.StartsWith("INSERT") And SQLText.ToUpper.Contains("INTO") Then
                            Return True
                        ElseIf SQLText.ToUpper.StartsWith("UPDATE") And SQLText.ToUpper.Contains("SET") And SQLText.ToUpper.Contains("WHERE") Then
                            Return True
                        Else
                            Return False
                        End If
                    End If
                End If
            Next

        Catch ex As Exception
            Throw ex
        End Try

        Return bol_Return

    End Function
End Class
