''' <summary>
''' Holds one listing-type record and writes it to the ListingType table by building SQL text from
''' its fields. Each string setter wraps the value in single quotes and doubles any quote inside it,
''' so the fields always hold ready-to-splice SQL literals. The getters return that quoted form, not
''' the raw text. Insert, update and delete each create an IG_Data object, run their statement
''' through it and dispose it. Only update and delete use ListingTypeID, to pick the row.
''' </summary>
Public Class IG_ListingType

#Region "Class Variables"
    ''' <summary>
    ''' Used only in the WHERE clause of update and delete; the insert never sends it.
    ''' </summary>
    Dim mint_ListingTypeID As Integer = 0
    ''' <summary>
    ''' Every string field starts as two single quotes, so a field that was never set still drops
    ''' into the SQL as a quoted empty literal and keeps the statement valid.
    ''' </summary>
    Dim mstr_ListingType As String = "''"
    Dim mstr_Descr As String = "''"
    Dim mstr_DateCreated As String = "''"
    Dim mstr_DateChanged As String = "''"
    Dim mstr_ChangedBy As String = "''"
    Dim mstr_CssClassListing As String = "''"
    Dim mstr_CssClassDetail As String = "''"

    Public Property ListingTypeID() As Integer
        Get
            ListingTypeID = mint_ListingTypeID
        End Get
        Set(ByVal Value As Integer)
            mint_ListingTypeID = Value
        End Set
    End Property

    Public Property ListingType() As String
        Get
            ListingType = mstr_ListingType
        End Get
        Set(ByVal Value As String)
            ' Example: setting O'Neil stores 'O''Neil', and reading ListingType back returns
            ' 'O''Neil' with the quotes included, so assigning a getter's value to a setter quotes
            ' it a second time.
            mstr_ListingType = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property Descr() As String
        Get
            Descr = mstr_Descr
        End Get
        Set(ByVal Value As String)
            mstr_Descr = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property DateCreated() As String
        Get
            DateCreated = mstr_DateCreated
        End Get
        Set(ByVal Value As String)
            mstr_DateCreated = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property DateChanged() As String
        Get
            DateChanged = mstr_DateChanged
        End Get
        Set(ByVal Value As String)
            mstr_DateChanged = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property ChangedBy() As String
        Get
            ChangedBy = mstr_ChangedBy
        End Get
        Set(ByVal Value As String)
            mstr_ChangedBy = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property CssClassListing() As String
        Get
            CssClassListing = mstr_CssClassListing
        End Get
        Set(ByVal Value As String)
            mstr_CssClassListing = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

    Public Property CssClassDetail() As String
        Get
            CssClassDetail = mstr_CssClassDetail
        End Get
        Set(ByVal Value As String)
            mstr_CssClassDetail = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

#End Region

    Sub New()
        ' Setting the culture changes the whole current thread, not just this object, and it stays
        ' in force after the object is gone.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub

    '''<summary> Adds a new listingtype into the database</summary>
    Public Function InsertListingType() As String
        Try
            ' A new data object is made for each call and disposed after the statement runs, so
            ' nothing is held between calls.
            Dim objIGData As New IG_Data("")
            'Create the string to insert the listing type in the database
            Dim strSql As String = "Insert Into ListingType(ListingType, Descr, DateCreated, DateChanged, ChangedBy, CssClass_Listing, CssClass_Detail)" & _
                                       "VALUES(" & _
                                       mstr_ListingType & ", " & _
                                       mstr_Descr & ", " & _
                                       mstr_DateCreated & ", " & _
                                       mstr_DateChanged & ", " & _
                                       mstr_ChangedBy & ", " & _
                                       mstr_CssClassListing & ", " & _
                                       mstr_CssClassDetail & ")"
            'Now execute the insert method
            objIGData.ExecuteInsertCommand(strSql, Nothing, Nothing)
            objIGData.Dispose()
            ' The columns in the insert follow the same order as the values, and the two dates are
            ' sent as quoted text for the server to parse.
            Return "Listing Type Saved"
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    '''<summary>Updates a listing type in the database</summary>
    Public Function UpdateListingType() As String
        ' The update writes every column except DateCreated, so the creation date is kept; for
        ' example, ListingTypeID 7 ends the statement with "Where ListingTypeID = 7".
        Try
            'Create a database object to update the record
            Dim objIGData As New IG_Data("")
            'Create the string to update the listing type in the database
            Dim strSql As String = "Update ListingType Set" & _
                                    " ListingType = " & mstr_ListingType & " , " & _
                                    "Descr = " & mstr_Descr & " , " & _
                                    "DateChanged = " & mstr_DateChanged & " , " & _
                                    "ChangedBy = " & mstr_ChangedBy & " , " & _
                                    "CssClass_Listing = " & mstr_CssClassListing & " , " & _
                                    "CssClass_Detail = " & mstr_CssClassDetail & " " & _
                                    "Where ListingTypeID = " & mint_ListingTypeID.ToString
            ' Updates go through ExecuteUpdateCommand with no parameters, because all values are
            ' already inlined as literals.
            objIGData.ExecuteUpdateCommand(strSql, Nothing, Nothing)
            objIGData.Dispose()
            ' Insert and update return the same text, so a caller can't tell them apart by the
            ' result.
            Return "Listing Type Saved"
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    '''<summary>Deletes a listing type from the database</summary>
    Public Function DeleteListingType() As String
        Try
            Dim objIGData As New IG_Data("")
            'Create the string to delete the listing type from the database
            Dim strSQL As String = "Delete From ListingType Where ListingTypeID = " + mint_ListingTypeID.ToString
            ' Deletes also go through ExecuteUpdateCommand; only the ListingTypeID field matters
            ' here.
            objIGData.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
            objIGData.Dispose()
            Return "Listing Type Deleted"
        Catch ex As Exception
            Throw ex
        End Try
    End Function
End Class
