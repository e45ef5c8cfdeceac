''' <summary>
''' Holds one URLType row in fields and writes it to the URLType table through IG_Data, building
''' each SQL statement by joining the stored values into the text. String properties keep their
''' values already quoted as SQL literals, so the insert, update and delete methods place the fields
''' into the statement as they are. Set the properties first, and set URLTypeID before updating or
''' deleting, because it is the only key in those WHERE clauses. Each database method creates its
''' own IG_Data instance and disposes it once the command has run.
''' </summary>
Public Class IG_URLType

    'Class variables
    Private mint_URLTypeID As Integer = 0
    ''' <summary>
    ''' String fields start as two single quotes, which is already a quoted empty SQL literal, so an
    ''' unset property still yields a valid value in the statements.
    ''' </summary>
    Private mstr_URLType As String = "''"
    Private mstr_Descr As String = "''"
    Private mint_DefaultLogoType As Integer = 0
    Private mstr_DateCreated As String = "''"
    Private mstr_DateChanged As String = "''"
    Private mstr_ChangedBy As String = "''"

    Public Property URLTypeID() As Integer
        Get
            Return mint_URLTypeID
        End Get
        Set(ByVal Value As Integer)
            mint_URLTypeID = Value
        End Set
    End Property

    Public Property URLType() As String
        Get
            Return mstr_URLType
        End Get
        Set(ByVal Value As String)
            ' The stored value is the quoted form, not what was assigned: setting O'Neil stores
            ' 'O''Neil', and the getter returns that quoted text.
            mstr_URLType = "'" & Replace(Value, "'", "''") & "'"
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

    Public Property DefaultLogoType() As Integer
        Get
            Return mint_DefaultLogoType
        End Get
        Set(ByVal Value As Integer)
            mint_DefaultLogoType = Value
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
    ''' The culture change stays on the calling thread after this constructor returns, and it
    ''' affects all later formatting on that thread.
    ''' </summary>
    Public Sub New()
        System.Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
    End Sub



    Public Function InsertURLType() As String

        Try
            Dim clsData As New IG_Data("")

            Dim strSQL As String

            ' URLTypeID is not part of the insert and is not read back, so mint_URLTypeID keeps
            ' its earlier value after saving.
            strSQL = "Insert Into URLType(URLType, Descr, DefaultLogoType, DateCreated, DateChanged, ChangedBy)" & _
                      "VALUES(" & mstr_URLType & ", " & mstr_Descr & ", " & mint_DefaultLogoType.ToString & ", " & mstr_DateCreated & ", " & mstr_DateChanged & ", " & mstr_ChangedBy & ")"

            clsData.ExecuteInsertCommand(strSQL, Nothing, Nothing)
            clsData.Dispose()

            Return "URL Type Saved"

        Catch ex As Exception

            Throw ex
        End Try


    End Function

    Public Function UpdateURLType() As String

        Try
            Dim strSQL As String

            ' Every column is overwritten, including DateCreated, so any property left unset
            ' writes an empty string; for ID 7 and URLType O'Neil the text reads Set URLType =
            ' 'O''Neil' ... Where URLTypeID = 7.
            strSQL = "Update URLType" & _
                     " Set URLType = " & mstr_URLType & " , " & _
                              "Descr = " & mstr_Descr & " , " & _
                              "DefaultLogoType = " & mint_DefaultLogoType.ToString & " , " & _
                              "DateCreated = " & mstr_DateCreated & " , " & _
                              "DateChanged = " & mstr_DateChanged & " , " & _
                              "ChangedBy = " & mstr_ChangedBy & _
                     " Where URLTypeID = " & mint_URLTypeID.ToString

            Dim objBelbenixData As New IG_Data("")
            objBelbenixData.ExecuteUpdateCommand(strSQL, Nothing, Nothing)

            objBelbenixData.Dispose()
            Return "URL Type Saved"

        Catch ex As Exception

            Throw ex
        End Try


    End Function

    Public Function DeleteURLType() As String

        Try
            Dim strSQL As String

            ' With URLTypeID still at 0 this targets ID 0.
            strSQL = "Delete From URLType" & _
                     " Where URLTypeID = " & mint_URLTypeID.ToString

            Dim objBelbenixData As New IG_Data("")
            objBelbenixData.ExecuteUpdateCommand(strSQL, Nothing, Nothing)

            objBelbenixData.Dispose()
            Return "URL Type Deleted"

        Catch ex As Exception

            Throw ex
        End Try


    End Function

    Public Function IsDefaultLogoUsed() As Boolean

        Dim bIsDefaultLogoUsed As Boolean = False

        'Check if the defaultlogotype is used
        Dim objBelbenixData As New IG_Data("")

        Try
            ' The count ignores this object's fields and checks the whole table, so the result is
            ' True when any row has DefaultLogoType 1.
            Dim iCount As Integer = CInt(objBelbenixData.ExecuteScalarCommand("SELECT count(*) FROM URLType WHERE DefaultLogoType = 1", IG_Data.ExpectedType.NumberType, Nothing, Nothing))
            If iCount > 0 Then
                bIsDefaultLogoUsed = True
            End If
            Return (bIsDefaultLogoUsed)

        Catch ex As System.Exception

            Throw (ex)

        Finally

            objBelbenixData.Dispose()

        End Try

    End Function


End Class
