''' <summary>
''' Maps one row of the BannerType table and writes it back as literal SQL text. The string
''' properties store their values already quoted and escaped, so the insert, update and delete
''' methods paste the fields straight into the statement. BannerTypeID picks the row for update and
''' delete.
''' </summary>
Public Class IG_BannerType
    Private mint_BannerTypeID As Integer = 0
    ''' <summary>
    ''' The default is an empty SQL string literal, so an insert without setting this property
    ''' stores an empty value.
    ''' </summary>
    Private mstr_BannerType As String = "''"
    Private mstr_Descr As String = "''"

    Public Property BannerTypeID() As Integer
        Get
            Return mint_BannerTypeID
        End Get
        Set(ByVal Value As Integer)
            mint_BannerTypeID = Value
        End Set
    End Property

    Public Property BannerType() As String
        Get
            Return mstr_BannerType
        End Get
        Set(ByVal Value As String)
            ' Stores a ready SQL literal: O'Neil becomes 'O''Neil', and the getter returns that
            ' quoted form rather than the raw value.
            mstr_BannerType = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Descr() As String
        Get
            Return mstr_Descr
        End Get
        Set(ByVal Value As String)
            mstr_Descr = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Sub New()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
    End Sub

    Public Sub InsertbannerType()
        Try
            Dim objData As New IG_Data("")
            objData.ExecuteInsertCommand("Insert Into BannerType(BannerType, Descr)" & _
                                         "VALUES(" & _
                                         mstr_BannerType & ", " & _
                                         mstr_Descr & ")", Nothing, Nothing)
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub UpdatebannerType()
        Try
            Dim objData As New IG_Data("")
            objData.ExecuteUpdateCommand("Update BannerType Set " & _
                                         "BannerType = " & mstr_BannerType & " , " & _
                                         "Descr = " & mstr_Descr & " " & _
                                         "Where BannerTypeID = " & mint_BannerTypeID.ToString, Nothing, Nothing)
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub DeletebannerType()
        Try
            Dim objData As New IG_Data("")
            objData.ExecuteUpdateCommand("Delete From BannerType " & _
                                         "Where BannerTypeID = " & mint_BannerTypeID.ToString, Nothing, Nothing)
            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class
