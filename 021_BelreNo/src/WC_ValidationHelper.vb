' Checks user-entered text against a chosen input kind and throws WC_ValidationException when it
' does not fit, otherwise handing the same string back. Callers use the shared Validate overloads,
' which create a fresh instance per call and route by InputTypeEnum to one private check. Each
' check first applies its own format test (a substring blacklist, Like patterns or a regular
' expression). Only if that passes does it ask WC_SQL.IsValidSQL for a second verdict, whose
' result then decides. An empty string passes every format test, so for a blank field the outcome
' rests on WC_SQL alone.
Imports System.Text.RegularExpressions

Public Class WC_ValidationHelper

    Public Enum InputTypeEnum
        General = 0
        ProfileName = 1
        PhoneNumber = 2
        URL = 3
        Zip = 4
        Email = 5
    End Enum

    Private mstr_Input As String = ""


    Public Property Input() As String
        Get
            Return mstr_Input
        End Get
        Set(ByVal value As String)
            mstr_Input = value
        End Set
    End Property

    Private mobj_InputType As InputTypeEnum = InputTypeEnum.General
    Public Property InputType() As InputTypeEnum
        Get
            Return mobj_InputType
        End Get
        Set(ByVal value As InputTypeEnum)
            mobj_InputType = value
        End Set
    End Property

    ''' <summary>
    ''' On success the caller gets Input back unchanged. On failure the exception thrown by the
    ''' chosen check propagates with a generic message naming the kind, for example "Zip/Postal is
    ''' not valid".
    ''' </summary>
    Public Shared Function Validate(ByVal Input As String, Optional ByVal InputType As InputTypeEnum = WC_ValidationHelper.InputTypeEnum.General) As String
        Dim WC_ValidationHelper As New WC_ValidationHelper
        Try
            Select Case InputType
                Case WC_ValidationHelper.InputTypeEnum.General
                    WC_ValidationHelper.ValidateGeneral(Input)
                Case WC_ValidationHelper.InputTypeEnum.PhoneNumber
                    WC_ValidationHelper.ValidatePhoneNumber(Input)
                Case WC_ValidationHelper.InputTypeEnum.Zip
                    WC_ValidationHelper.ValidateZip(Input)
                Case WC_ValidationHelper.InputTypeEnum.URL
                    WC_ValidationHelper.ValidateURL(Input)
                Case WC_ValidationHelper.InputTypeEnum.Email
                    WC_ValidationHelper.ValidateEmail(Input)
            End Select
            Return Input
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Routes the same way but passes InputName through, so messages read like "Home Phone is not a
    ''' valid number". An empty InputName falls back to the generic wording.
    ''' </summary>
    Public Shared Function Validate(ByVal Input As String, ByVal InputType As InputTypeEnum, ByVal InputName As String) As String
        Dim WC_ValidationHelper As New WC_ValidationHelper
        Try
            Select Case InputType
                Case WC_ValidationHelper.InputTypeEnum.General
                    WC_ValidationHelper.ValidateGeneral(Input, InputName)
                Case WC_ValidationHelper.InputTypeEnum.PhoneNumber
                    WC_ValidationHelper.ValidatePhoneNumber(Input, InputName)
                Case WC_ValidationHelper.InputTypeEnum.Zip
                    WC_ValidationHelper.ValidateZip(Input, InputName)
                Case WC_ValidationHelper.InputTypeEnum.URL
                    WC_ValidationHelper.ValidateURL(Input, InputName)
                Case WC_ValidationHelper.InputTypeEnum.Email
                    WC_ValidationHelper.ValidateEmail(Input, InputName)
            End Select
            Return Input
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Private Sub ValidateGeneral(ByVal Input As String, Optional ByVal InputName As String = "")
        Dim blnRetVal As Boolean = True

        ' Any occurrence of one of these substrings rejects the input, and the scan stops at the
        ' first hit since one is enough. For example, "O'Brien" fails on the apostrophe.
        ' String.Contains compares ordinally, so matching is case-sensitive.
        For Each strItem As String In {"select", "drop", ";", "--", "insert", "delete", "xp_", "#", "%", "&", "'", "(", ")", "/", "\", ":", ";", "<", ">", "=", "[", "]", "?", "`", "|"}
            If Input.Contains(strItem) Then
                blnRetVal = False
                Exit For
            End If
        Next

        ' The WC_SQL check runs only when the blacklist passed, so either stage alone can reject
        ' the input.
        If blnRetVal Then
            Dim WC_SQL As New WC_SQL
            blnRetVal = WC_SQL.IsValidSQL(Input)
        End If

        ' Both failure paths share this one throw, so the message does not say which stage
        ' rejected the input.
        If Not blnRetVal Then
            If InputName <> "" Then
                Throw New WC_ValidationException(InputName & " is not valid")
            Else
                Throw New WC_ValidationException("Input is not valid")
            End If
        End If
    End Sub

    Private Sub ValidatePhoneNumber(ByVal Input As String, Optional ByVal InputName As String = "")
        Dim blnPassedRegEx As Boolean = False

        ' Like treats # as exactly one digit, and any single matching pattern is enough. So "(555)
        ' 123-4567" matches here, while "(555)123-4567" without the space matches none of these
        ' patterns.
        If Input Like "(###) ###-####" Then blnPassedRegEx = True
        If Input Like "###-###-####" Then blnPassedRegEx = True
        If Input Like "###-####" Then blnPassedRegEx = True
        If Input Like "(##-##) ####-####" Then blnPassedRegEx = True
        If Input Like "##-## ####-####" Then blnPassedRegEx = True
        If Input Like "##########" Then blnPassedRegEx = True
        If Input Like "#######" Then blnPassedRegEx = True
        ' Like with an empty pattern matches only the empty string, which lets a blank field
        ' through to the WC_SQL check.
        If Input Like "" Then blnPassedRegEx = True

        If blnPassedRegEx = True Then
            Dim WC_SQL As New WC_SQL
            blnPassedRegEx = WC_SQL.IsValidSQL(Input)
        End If

        If Not blnPassedRegEx Then
            If InputName <> "" Then
                Throw New WC_ValidationException(InputName & " is not a valid number")
            Else
                Throw New WC_ValidationException("Phone number is not a valid number")
            End If
        End If
    End Sub

    Private Sub ValidateZip(ByVal Input As String, Optional ByVal InputName As String = "")

        Dim blnPassedRegEx As Boolean = False
        If Input Like "#####" Then blnPassedRegEx = True
        If Input Like "#####-####" Then blnPassedRegEx = True
        ' Letter, digit, letter, space, digit, letter, digit, for example "K1A 0B6".
        If Input Like "[A-Z]#[A-Z] #[A-Z]#" Then blnPassedRegEx = True
        If Input Like "" Then blnPassedRegEx = True

        If blnPassedRegEx = True Then
            Dim WC_SQL As New WC_SQL
            blnPassedRegEx = WC_SQL.IsValidSQL(Input)
        End If

        If Not blnPassedRegEx Then
            If InputName <> "" Then
                Throw New WC_ValidationException(InputName & " is not valid")
            Else

                Throw New WC_ValidationException("Zip/Postal is not valid")
            End If
        End If
    End Sub

    Private Sub ValidateURL(ByVal Input As String, Optional ByVal InputName As String = "")
        Dim blnPassedRegEx As Boolean = False
        If Input <> "" Then
            Dim strPattern As String = "^(http|https|ftp)\://[a-zA-Z0-9\-\.]+\.[a-zA-Z]{2,3}(:[a-zA-Z0-9]*)?/?([a-zA-Z0-9\-\._\?\,\'/\\\+&amp;%\$#\=~])*[^\.\,\)\(\s]$"

            If Regex.Match(Input.ToLower, strPattern).Success Then
                blnPassedRegEx = True
            End If
        Else
            blnPassedRegEx = True
        End If

        If blnPassedRegEx = True Then
            Dim WC_SQL As New WC_SQL
            blnPassedRegEx = WC_SQL.IsValidSQL(Input)
        End If

        If Not blnPassedRegEx Then
            If InputName <> "" Then
                Throw New WC_ValidationException(InputName & " is not a valid URL")
            Else

                Throw New WC_ValidationException("URL is not valid")
            End If
        End If
    End Sub

    Private Sub ValidateEmail(ByVal Input As String, Optional ByVal InputName As String = "")

        Dim blnPassedRegEx As Boolean = False

        ' The classes list only uppercase letters. The final part must be 2 to 4 letters, so an
        ' address ending in ".museum" fails.
        Dim strPattern As String = "^[A-Z0-9._%+-]+@[A-Z0-9.-]+\.[A-Z]{2,4}$"

        If Input <> "" Then
            If Regex.Match(Input.ToUpper, strPattern).Success Then
                blnPassedRegEx = True
            End If
        Else
            blnPassedRegEx = True
        End If

        If blnPassedRegEx = True Then
            Dim WC_SQL As New WC_SQL
            blnPassedRegEx = WC_SQL.IsValidSQL(Input)
        End If

        If Not blnPassedRegEx Then
            If InputName <> "" Then
                Throw New WC_ValidationException(InputName & " is not a valid address")
            Else
                Throw New WC_ValidationException("Email is not valid")
            End If
        End If
    End Sub
End Class
