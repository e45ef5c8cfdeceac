''' <summary>
''' Represents one WebContentType row and also offers lookups over the whole table. The instance
''' fields back insert, update and delete, each of which opens its own IG_Data for one statement;
''' update and delete match on ContentTypeID. The two lookup functions ignore the instance fields
''' and return DataTables filled from WebContentType. One lists all types for selection; the other
''' finds the ID and description for a given ContentType.
''' </summary>
Public Class IG_WebContentType
    Private mint_ContentTypeID As Int32 = 0
    ''' <summary>
    ''' Both string fields hold quoted SQL literals with the quotes included, so the statements
    ''' splice them in directly.
    ''' </summary>
    Private mstr_ContentType As String = "''"
    Private mstr_Descr As String = "''"

    Public Sub New()
        ' Sets the calling thread's culture, and the change lasts beyond this object.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub

    Public Sub InsertWebContentType()
        Dim igData As IG_Data
        Try

            igData = New IG_Data("")

            ' The text fields are used as already-quoted literals; ContentTypeID is not written
            ' and is not filled in by the insert.
            igData.ExecuteInsertCommand("Insert Into WebContentType(ContentType, Descr)" & _
                            "VALUES(" & mstr_ContentType & ", " & mstr_Descr & ")", Nothing, Nothing)


            igData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub UpdateWebContentType()
        Dim igData As IG_Data
        Try

            igData = New IG_Data("")

            ' Requires ContentTypeID to be set; left at 0, the WHERE clause targets ContentTypeID
            ' = 0.
            igData.ExecuteUpdateCommand("Update WebContentType Set " & _
                                        "ContentType = " & mstr_ContentType & " , " & "Descr = " & mstr_Descr & " " & _
                                        "Where ContentTypeID = " & mint_ContentTypeID.ToString, Nothing, Nothing)


            igData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub DeleteWebContentType()
        Dim igData As IG_Data
        Try

            igData = New IG_Data("")
            ' Deletes by ContentTypeID only, whatever ContentType and Descr currently hold.
            igData.ExecuteDeleteCommand("Delete From WebContentType " & _
                                        "Where ContentTypeID = " & mint_ContentTypeID.ToString, Nothing, Nothing)


            igData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Function GetWebContentTypes(Optional ByVal bolIncludeEmptyFirstItem As Boolean = False) As DataTable
        Dim dtRetVal As New DataTable

        Try
            Dim igData As New IG_Data("")

            ' The columns are created up front so the optional blank row can be added before Fill.
            ' Fill then matches the query's columns to them by name, not by position.
            Dim dcContentType As New DataColumn("ContentType", GetType(String))
            Dim dcContentTypeID As New DataColumn("ContentTypeID", GetType(Integer))

            dtRetVal.Columns.Add(dcContentType)
            dtRetVal.Columns.Add(dcContentTypeID)

            ' The blank row with ID 0 is added before Fill appends the query rows, so it stays
            ' first and the rest follow ContentType order, for example blank, Audio, Video.
            If bolIncludeEmptyFirstItem = True Then
                Dim drNew As DataRow = dtRetVal.NewRow
                drNew("ContentType") = ""
                drNew("ContentTypeID") = 0
                dtRetVal.Rows.Add(drNew)
            End If


            ' Rows are sorted by ContentType in the SQL, so the table needs no sorting afterwards.
            igData.GetDataAdapter("Select ContentTypeID, ContentType From WebContentType " & _
                                  "Order By ContentType ASC", Nothing, Nothing, CommandType.Text, Nothing).Fill(dtRetVal)

            igData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
        Return dtRetVal
    End Function

    Public Function GetWebContentTypeIDAndDescr(ByVal contentType As String) As DataTable
        Dim dtRetVal As New DataTable
        Try
            Dim igData As New IG_Data("")
            Dim dcContentTypeID As New DataColumn("ContentTypeID", GetType(Integer))
            Dim dcDescr As New DataColumn("Descr", GetType(String))
            dtRetVal.Columns.Add(dcContentTypeID)
            dtRetVal.Columns.Add(dcDescr)
            ' The raw argument is quoted here with its embedded quotes doubled, separately from
            ' the property. With no match, the table keeps its two columns and has no rows.
            igData.GetDataAdapter("SELECT ContentTypeID, Descr FROM WebContentType WHERE ContentType = '" & Replace(contentType, "'", "''") & "'", Nothing, Nothing, CommandType.Text, Nothing).Fill(dtRetVal)
            igData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return dtRetVal
    End Function


    Property ContentTypeID() As Int32
        Get
            Return mint_ContentTypeID
        End Get
        Set(ByVal Value As Int32)
            mint_ContentTypeID = Value
        End Set
    End Property

    Property ContentType() As String
        Get
            Return mstr_ContentType
        End Get
        Set(ByVal Value As String)
            ' Example: Bob's report is stored as 'Bob''s report', and the getter returns that
            ' quoted form.
            mstr_ContentType = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Property Descr() As String
        Get
            Return mstr_Descr
        End Get
        Set(ByVal Value As String)
            ' Same quoting as ContentType, so Descr also returns its quoted SQL literal.
            mstr_Descr = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
End Class
