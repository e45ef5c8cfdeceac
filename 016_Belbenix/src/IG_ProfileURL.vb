' Holds one ProfileURL row's fields and writes them to the database through IG_Data, with string
' fields kept as quoted SQL literals ready for concatenation. Insert, update and delete each
' create and dispose their own IG_Data, and update and delete target ProfileURLID, which must be
' set first. CheckDefaultLogoAndIfUsed reports whether the profile already has a URL whose type is
' flagged as the default logo type.
Imports System
Imports System.Data.SqlClient

Public Class IG_ProfileURL

    Private mint_ProfileURLID As Integer = 0
    Private mint_URLTypeID As Integer = 0
    Private mint_ProfileID As Integer = 0
    ''' <summary>
    ''' Defaults to "''", an SQL empty-string literal, so unset strings insert as empty text.
    ''' </summary>
    Private mstr_URL As String = "''"
    Private mstr_DateCreated As String = "''"
    Private mstr_DateChanged As String = "''"
    Private mstr_ChangedBy As String = "''"

    Public Property ProfileURLID() As Integer
        Get
            Return mint_ProfileURLID
        End Get
        Set(ByVal Value As Integer)
            mint_ProfileURLID = Value
        End Set
    End Property

    Public Property URLTypeID() As Integer
        Get
            Return mint_URLTypeID
        End Get
        Set(ByVal Value As Integer)
            mint_URLTypeID = Value
        End Set
    End Property

    Public Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal Value As Integer)
            mint_ProfileID = Value
        End Set
    End Property


    Public Property URL() As String
        Get
            Return mstr_URL
        End Get
        Set(ByVal Value As String)
            ' Stored quoted with embedded quotes doubled, e.g. a'b becomes 'a''b'; the getter
            ' returns this quoted form.
            mstr_URL = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property DateCreated() As String
        Get
            Return mstr_DateCreated
        End Get
        Set(ByVal Value As String)
            mstr_DateCreated = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property DateChanged() As String
        Get
            Return mstr_DateChanged
        End Get
        Set(ByVal Value As String)
            mstr_DateChanged = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property ChangedBy() As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(ByVal Value As String)
            mstr_ChangedBy = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    ''' <summary>
    ''' Sets the calling thread's culture to en-US, which lasts beyond this object.
    ''' </summary>
    Public Sub New()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub

    Public Sub InsertProfileURL()
        Dim ctlData As IG_Data

        Try
            ctlData = New IG_Data("")

            ' ProfileURLID is not in the column list and is not read back, so it keeps its prior
            ' value after the insert.
            ctlData.ExecuteInsertCommand("Insert Into ProfileURL" & _
                                         "(URLTypeID, ProfileID, URL, DateCreated, DateChanged, ChangedBy)" & _
                                         "VALUES(" & mint_URLTypeID.ToString & ", " & mint_ProfileID.ToString & ", " & _
                                         mstr_URL & ", " & mstr_DateCreated & ", " & mstr_DateChanged & ", " & mstr_ChangedBy & ")")

            ctlData.Dispose()

        Catch ex As System.Exception
            Throw ex

        End Try
    End Sub

    Public Sub UpdateProfileURL()
        Dim ctlData As IG_Data

        Try
            ctlData = New IG_Data("")

            ' ProfileID and DateCreated are not changed by an update.
            ctlData.ExecuteUpdateCommand("Update ProfileURL Set " & _
                                         "URLTypeID = " & mint_URLTypeID.ToString & " ," & _
                                         " URL = " & mstr_URL & " ," & _
                                         " DateChanged = " & mstr_DateChanged & " ," & _
                                         " ChangedBy = " & mstr_ChangedBy & _
                                         " Where ProfileURLID = " & mint_ProfileURLID.ToString)

            ctlData.Dispose()

        Catch ex As System.Exception
            Throw ex

        End Try
    End Sub

    Public Sub DeleteProfileURL()
        Dim ctlData As IG_Data

        Try
            ctlData = New IG_Data("")

            ' The delete statement is sent through ExecuteUpdateCommand.
            ctlData.ExecuteUpdateCommand("Delete From ProfileURL Where ProfileURLID = " & mint_ProfileURLID.ToString)

            ctlData.Dispose()

        Catch ex As Exception
            Throw ex

        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when URLTypeID is a default logo type and the profile already has a URL of
    ''' that type; e.g. type 4 flagged default with one matching row gives True, while an unflagged
    ''' type always gives False.
    ''' </summary>
    Public Function CheckDefaultLogoAndIfUsed() As Boolean
        Dim lboolIsDefaultLogo As Boolean = False
        Dim lboolDefaultLogoIsUsed As Boolean = False
        Dim ctlData As New IG_Data("")
        Dim ctlURLType As New IG_URLType

        Try
            'check if the logo type is default
            If CInt(ctlData.ExecuteScalarCommand(
                            "SELECT count(*) FROM URLType WHERE URLTypeID = " & mint_URLTypeID & " AND DefaultLogoType = 1",
                            IG_Data.ExpectedType.NumberType, Nothing, Nothing)) > 0 Then
                lboolIsDefaultLogo = True
            End If

            'check if the logo is already used
            If lboolIsDefaultLogo Then
                ' Runs only for default logo types, so the second query is skipped otherwise.
                If CInt(ctlData.ExecuteScalarCommand(
                            "SELECT count(*) FROM ProfileURL WHERE URLTypeID = " & mint_URLTypeID & " AND ProfileID = " & mint_ProfileID,
                            IG_Data.ExpectedType.NumberType, Nothing, Nothing)) > 0 Then
                    lboolDefaultLogoIsUsed = True
                End If
            End If

            Return lboolDefaultLogoIsUsed

        Catch ex As System.Exception
            Throw ex
        Finally
            ' Disposes IG_Data on every path, including when a query throws.
            ctlData.Dispose()
        End Try
    End Function

End Class
