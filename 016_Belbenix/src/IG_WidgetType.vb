''' <summary>
''' Holds one WidgetType row and writes it with insert, update and delete statements built by
''' concatenation. Each string setter stores its value already wrapped in single quotes with
''' embedded quotes doubled, so the getters return SQL literals rather than raw text; setting Descr
''' to O'Neil stores 'O''Neil'. Unset string fields default to the two-character literal '' so any
''' statement built before the setters run is still well formed. Update and delete act on the row
''' whose WidgetTypeID is set.
''' </summary>
Public Class IG_WidgetType

    ''' <summary>
    ''' Stays 0 until set, in which case update and delete target WidgetTypeID = 0.
    ''' </summary>
    Private mint_WidgetTypeID As Integer = 0
    Private mstr_WidgetType As String = "''"
    Private mstr_Descr As String = "''"
    Private mstr_DateCreated As String = "''"
    Private mstr_DateChanged As String = "''"
    Private mstr_ChangedBy As String = "''"

    Public Property WidgetTypeID() As Integer
        Get
            Return mint_WidgetTypeID
        End Get
        Set(ByVal Value As Integer)
            mint_WidgetTypeID = Value
        End Set
    End Property

    Public Property WidgetType() As String
        Get
            Return mstr_WidgetType
        End Get
        Set(ByVal Value As String)
            ' Reading the property back returns the quoted form, so feeding the getter's result to
            ' the setter quotes it again: 'A' becomes '''A'''.
            mstr_WidgetType = "'" & Replace(Value, "'", "''") & "'"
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

    Public Sub New()
        'set culture for backend processing
        Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub

    ''' <summary>
    ''' Inserts a new row from the current fields without sending WidgetTypeID, and returns a fixed
    ''' message once the command does not throw. Errors reach the caller.
    ''' </summary>
    Public Function InsertWidgetType() As String

        Try
            Dim data As IG_Data = New IG_Data("")
            data.ExecuteInsertCommand("Insert Into WidgetType(" & _
                                      "WidgetType, " & _
                                      "Descr, " & _
                                      "DateCreated, " & _
                                      "DateChanged, " & _
                                      "ChangedBy" & _
                                      ")VALUES(" & _
                                      mstr_WidgetType & ", " & _
                                      mstr_Descr & ", " & _
                                      mstr_DateCreated & ", " & _
                                      mstr_DateChanged & ", " & _
                                      mstr_ChangedBy & ")", Nothing, Nothing)
            data.Dispose()
            Return "Widget Type Saved"
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    Public Function UpdateWidgetType() As String
        Try
            Dim data As IG_Data = New IG_Data("")

            ' Every column is overwritten, so fields never set are written as empty strings.
            data.ExecuteUpdateCommand("Update WidgetType Set " & _
               "WidgetType = " & mstr_WidgetType & " , " & _
               "Descr = " & mstr_Descr & " , " & _
               "DateCreated = " & mstr_DateCreated & " , " & _
               "DateChanged = " & mstr_DateChanged & " , " & _
               "ChangedBy = " & mstr_ChangedBy & " " & _
               "Where WidgetTypeID = " & mint_WidgetTypeID.ToString(), Nothing, Nothing)
            data.Dispose()
            Return "Widget Type Saved"
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function DeleteWidgetType() As String
        Try
            Dim data As IG_Data = New IG_Data("")
            ' The DELETE statement runs through ExecuteUpdateCommand, and the fixed message is
            ' returned whenever that call does not throw.
            data.ExecuteUpdateCommand("Delete From WidgetType Where WidgetTypeID = " & mint_WidgetTypeID.ToString, Nothing, Nothing)
            data.Dispose()
            Return "Widget Type Deleted"
        Catch ex As Exception
            Throw ex
        End Try

    End Function

End Class
