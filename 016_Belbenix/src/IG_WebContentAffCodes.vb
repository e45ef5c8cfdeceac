''' <summary>
''' Holds one WebContentAffCodes row in three fields and writes it with SQL text built from those
''' fields. Callers set the properties, then call insert, update or delete. Each of those calls
''' opens its own IG_Data, runs one statement and disposes it. Update and delete find the row by ID,
''' while insert writes only ContentID and AffCode. Errors are passed on to the caller.
''' </summary>
Public Class IG_WebContentAffCodes
    Private mint_ID As Int32 = 0
    Private mint_ContentID As Int32 = 0
    ''' <summary>
    ''' Kept as a ready SQL literal with its quotes included, so the statements concatenate it
    ''' without adding quotes of their own.
    ''' </summary>
    Private mstr_AffCode As String = "''"

    Public Sub New()
        ' Sets the culture of the whole calling thread, not just this object, so later formatting
        ' on that thread follows en-US too.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub

    Public Sub InsertWebContentAffCodes()
        Dim igData As IG_Data
        Try

            igData = New IG_Data("")

            igData.ExecuteInsertCommand("Insert Into WebContentAffCodes(ContentID, AffCode)" & _
                            "VALUES(" & mint_ContentID.ToString & ", " & mstr_AffCode & ")", Nothing, Nothing)


            igData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub UpdateWebContentAffCodes()
        Dim igData As IG_Data
        Try

            igData = New IG_Data("")

            ' ID must be set first; left at the default 0, the WHERE clause targets ID = 0.
            igData.ExecuteUpdateCommand("Update WebContentAffCodes Set " & _
                                        "ContentID = " & mint_ContentID.ToString & " , " & "AffCode = " & mstr_AffCode & " " & _
                                        "Where ID = " & mint_ID.ToString, Nothing, Nothing)


            igData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub DeleteWebContentAffCodes()
        Dim igData As IG_Data
        Try

            igData = New IG_Data("")
            igData.ExecuteDeleteCommand("Delete From WebContentAffCodes " & _
                                        "Where ID = " & mint_ID.ToString, Nothing, Nothing)


            igData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Property ID() As Int32
        Get
            Return mint_ID
        End Get
        Set(ByVal Value As Int32)
            mint_ID = Value
        End Set
    End Property

    Property ContentID() As Int32
        Get
            Return mint_ContentID
        End Get
        Set(ByVal value As Int32)
            mint_ContentID = value
        End Set
    End Property

    Property AffCode() As String
        Get
            Return mstr_AffCode
        End Get
        Set(ByVal Value As String)
            ' Example: setting O'Neil stores 'O''Neil', and the getter returns that quoted text,
            ' so passing the getter's result back into the setter quotes it a second time.
            mstr_AffCode = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
End Class
