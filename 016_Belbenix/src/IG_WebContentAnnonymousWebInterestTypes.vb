''' <summary>
''' Holds one WebContentAnnonymousWebInterestTypes row that pairs a ContentID with an
''' InterestTypeID, and writes it with SQL built from the numeric fields. Set the properties, then
''' call insert, update or delete. Each call opens a fresh IG_Data, runs a single statement and
''' disposes it. Update and delete match the row by ID, which insert neither writes nor fills in.
''' Exceptions are passed on to the caller.
''' </summary>
Public Class IG_WebContentAnnonymousWebInterestTypes
    Private mint_ID As Int32 = 0
    Private mint_ContentID As Int32 = 0
    Private mint_InterestTypeID As Int32 = 0

    Public Sub New()
        ' Changes the culture of the calling thread, so it affects any other code running on that
        ' thread as well.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub

    Public Sub InsertWebContentAnnonymousWebInterestTypes()
        Dim igData As IG_Data
        Try

            igData = New IG_Data("")

            ' All values are Int32, so they go into the SQL unquoted; ContentID 12 and
            ' InterestTypeID 3 give VALUES(12, 3).
            igData.ExecuteInsertCommand("Insert Into WebContentAnnonymousWebInterestTypes(ContentID, InterestTypeID)" & _
                            "VALUES(" & mint_ContentID.ToString & ", " & mint_InterestTypeID.ToString & ")", Nothing, Nothing)


            igData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub UpdateWebContentAnnonymousWebInterestTypes()
        Dim igData As IG_Data
        Try

            igData = New IG_Data("")

            ' Overwrites both link columns of the row whose ID was set beforehand; an unset ID of
            ' 0 targets ID = 0.
            igData.ExecuteUpdateCommand("Update WebContentAnnonymousWebInterestTypes Set " & _
                                        "ContentID = " & mint_ContentID.ToString & " , " & "InterestTypeID = " & mint_InterestTypeID.ToString & " " & _
                                        "Where ID = " & mint_ID.ToString, Nothing, Nothing)


            igData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub DeleteWebContentAnnonymousWebInterestTypes()
        Dim igData As IG_Data
        Try

            igData = New IG_Data("")
            ' Removes only the single row that matches ID; ContentID and InterestTypeID play no
            ' part here.
            igData.ExecuteDeleteCommand("Delete From WebContentAnnonymousWebInterestTypes " & _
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

    Property InterestTypeID() As Int32
        Get
            Return mint_InterestTypeID
        End Get
        Set(ByVal Value As Int32)
            mint_InterestTypeID = Value
        End Set
    End Property

End Class
