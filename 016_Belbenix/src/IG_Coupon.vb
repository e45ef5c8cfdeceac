' Saves, changes and deletes one Coupon row by building SQL text from the values held in its
' fields and running it on its own SqlConnection. Each string property setter stores its value
' already wrapped in single quotes, with embedded quotes doubled. InsertCoupon, UpdateCoupon and
' DeleteCoupon can therefore paste the fields straight into the statement text. Callers set the
' properties first, including CouponID before an update or delete, and then call one of the three
' methods. Each method reports the outcome as a returned message string instead of throwing.
Imports System.Data.SqlClient

Public Class IG_Coupon
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    ''' <summary>
    ''' Lets a designer container own the component. MyClass.New runs the parameterless constructor,
    ''' so InitializeComponent runs exactly once. Container.Add registers this instance so that it
    ''' is disposed along with the container.
    ''' </summary>
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        Container.Add(Me)
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Designer components are released only on an explicit dispose. The finalizer path, where
        ' disposing is False, goes straight to the base class.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' All three data methods reuse SqlCommand1, and each overwrites CommandText before running it.
    ''' InitializeComponent binds the command to SqlConnection1, whose connection string comes from
    ''' the application manager instance.
    ''' </summary>
    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        Dim appSettings As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString

    End Sub

#End Region

    ''' <summary>
    ''' Integer fields default to 0, since Nothing for a value type is 0. An unset ProfileID or
    ''' Approved is written as 0, and an unset CouponID makes update and delete target CouponID 0.
    ''' </summary>
    Private mint_CouponID As Integer = Nothing
    Private mint_ProfileID As Integer = Nothing
    ''' <summary>
    ''' Every string field starts as two single quotes, the SQL literal for an empty string, so an
    ''' unset property still yields valid statement text. Each setter replaces it with its own
    ''' quoted literal.
    ''' </summary>
    Private mstr_Title As String = "''"
    Private mstr_Descr As String = "''"
    Private mstr_URL As String = "''"
    Private mstr_Expires As String = "''"
    Private mstr_Email As String = "''"
    Private mstr_Phone As String = "''"
    Private mstr_DisplayName As String = "''"
    Private mstr_Address1 As String = "''"
    Private mstr_Address2 As String = "''"
    Private mstr_City As String = "''"
    Private mstr_State As String = "''"
    Private mstr_Zip As String = "''"
    Private mint_Approved As Integer = Nothing
    Private mstr_ApprovedBy As String = "''"
    ''' <summary>
    ''' InitializeComponent sets the thread culture to en-US, so mdec_Price.ToString writes a period
    ''' as the decimal separator. For example, 12.5 becomes 12.5 rather than 12,5, which the
    ''' concatenated SQL text relies on.
    ''' </summary>
    Private mdec_Price As Decimal = Nothing
    Private mstr_Notes As String = "''"
    Private mstr_Reference As String = "''"
    Private mstr_CreatedByFirstName As String = "''"
    Private mstr_CreatedByLastName As String = "''"
    Private mstr_CreatedByEmail As String = "''"
    Private mstr_CreatedByPhone As String = "''"
    Private mstr_DateCreated As String = "''"
    Private mstr_DateChanged As String = "''"
    Private mstr_ChangedBY As String = "''"

    Public Property CouponID() As Integer
        Get
            Return mint_CouponID
        End Get
        Set(ByVal Value As Integer)
            mint_CouponID = Value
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
    ''' <summary>
    ''' The getter returns the stored SQL literal, not the raw text, and every string property below
    ''' works the same way. Setting Title to O'Brien stores and returns 'O''Brien', outer quotes
    ''' included. Reading a property and setting it back wraps it a second time, giving
    ''' '''O''''Brien'''.
    ''' </summary>
    Public Property Title() As String
        Get
            Return mstr_Title
        End Get
        Set(ByVal Value As String)
            mstr_Title = "'" & Replace(Value, "'", "''") & "'"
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
    Public Property URL() As String
        Get
            Return mstr_URL
        End Get
        Set(ByVal Value As String)
            mstr_URL = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property Expires() As String
        Get
            Return mstr_Expires
        End Get
        Set(ByVal Value As String)
            mstr_Expires = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property Email() As String
        Get
            Return mstr_Email
        End Get
        Set(ByVal Value As String)
            mstr_Email = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property Phone() As String
        Get
            Return mstr_Phone
        End Get
        Set(ByVal Value As String)
            mstr_Phone = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property DisplayName() As String
        Get
            Return mstr_DisplayName
        End Get
        Set(ByVal Value As String)
            mstr_DisplayName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property Address1() As String
        Get
            Return mstr_Address1
        End Get
        Set(ByVal Value As String)
            mstr_Address1 = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property Address2() As String
        Get
            Return mstr_Address2
        End Get
        Set(ByVal Value As String)
            mstr_Address2 = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property City() As String
        Get
            Return mstr_City
        End Get
        Set(ByVal Value As String)
            mstr_City = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property State() As String
        Get
            Return mstr_State
        End Get
        Set(ByVal Value As String)
            mstr_State = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property Zip() As String
        Get
            Return mstr_Zip
        End Get
        Set(ByVal Value As String)
            mstr_Zip = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property Approved() As Integer
        Get
            Return mint_Approved
        End Get
        Set(ByVal Value As Integer)
            mint_Approved = Value
        End Set
    End Property
    Public Property ApprovedBy() As String
        Get
            Return mstr_ApprovedBy
        End Get
        Set(ByVal Value As String)
            mstr_ApprovedBy = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property Price() As Decimal
        Get
            Return mdec_Price
        End Get
        Set(ByVal Value As Decimal)
            mdec_Price = Value
        End Set
    End Property
    Public Property Notes() As String
        Get
            Return mstr_Notes
        End Get
        Set(ByVal Value As String)
            mstr_Notes = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property Reference() As String
        Get
            Return mstr_Reference
        End Get
        Set(ByVal Value As String)
            mstr_Reference = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property CreatedByFirstName() As String
        Get
            Return mstr_CreatedByFirstName
        End Get
        Set(ByVal Value As String)
            mstr_CreatedByFirstName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property CreatedByLastName() As String
        Get
            Return mstr_CreatedByLastName
        End Get
        Set(ByVal Value As String)
            mstr_CreatedByLastName = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property CreatedByEmail() As String
        Get
            Return mstr_CreatedByEmail
        End Get
        Set(ByVal Value As String)
            mstr_CreatedByEmail = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property CreatedByPhone() As String
        Get
            Return mstr_CreatedByPhone
        End Get
        Set(ByVal Value As String)
            mstr_CreatedByPhone = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    ''' <summary>
    ''' Only InsertCoupon writes DateCreated; UpdateCoupon leaves that column as it is.
    ''' </summary>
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
    Public Property ChangedBY() As String
        Get
            Return mstr_ChangedBY
        End Get
        Set(ByVal Value As String)
            mstr_ChangedBY = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    ''' <summary>
    ''' Inserts a new Coupon row from every field except CouponID, which is not in the column list.
    ''' This method does not change mint_CouponID, so after a successful insert this object's
    ''' CouponID is still whatever it was set to. It returns "Coupon Saved" on success or the
    ''' exception's message on failure, so callers must compare the text to tell the two apart.
    ''' </summary>
    Public Function InsertCoupon() As String
        Try
            ' Values go in the same order as the column list. ProfileID, Approved and Price are
            ' unquoted, and every other field is the literal its setter built. A new column must
            ' be added at the same position in both lists.
            SqlCommand1.CommandText = "Insert Into Coupon(ProfileID, Title, Descr, URL, Expires, Email, Phone, DisplayName, Address1, Address2, City, State, Zip, Approved, ApprovedBy, Price, Notes, Reference, CreatedByFirstName, CreatedByLastName, CreatedByEmail, CreatedByPhone, DateCreated, DateChanged, ChangedBY)" _
                & "VALUES(" _
                & mint_ProfileID.ToString & ", " _
                & mstr_Title & ", " _
                & mstr_Descr & ", " _
                & mstr_URL & ", " _
                & mstr_Expires & ", " _
                & mstr_Email & ", " _
                & mstr_Phone & ", " _
                & mstr_DisplayName & ", " _
                & mstr_Address1 & ", " _
                & mstr_Address2 & ", " _
                & mstr_City & ", " _
                & mstr_State & ", " _
                & mstr_Zip & ", " _
                & mint_Approved.ToString & ", " _
                & mstr_ApprovedBy & ", " _
                & mdec_Price.ToString & ", " _
                & mstr_Notes & ", " _
                & mstr_Reference & ", " _
                & mstr_CreatedByFirstName & ", " _
                & mstr_CreatedByLastName & ", " _
                & mstr_CreatedByEmail & ", " _
                & mstr_CreatedByPhone & ", " _
                & mstr_DateCreated & ", " _
                & mstr_DateChanged & ", " _
                & mstr_ChangedBY & ")"

            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            SqlConnection1.Close()

            Return "Coupon Saved"
        Catch ex As Exception
            Return ex.Message
        Finally
            ' Closes the connection when an exception skipped the Close inside Try. After a normal
            ' run the state is already Closed, so this does nothing.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Function
    ''' <summary>
    ''' Overwrites every column except DateCreated, using the current field values, on the row whose
    ''' CouponID matches mint_CouponID. The row count from ExecuteNonQuery is not read, so "Coupon
    ''' Saved" is returned even when no row has that ID. That happens, for example, when CouponID
    ''' was never set and is 0. Failures come back as the exception message.
    ''' </summary>
    Public Function UpdateCoupon() As String

        Try

            ' Each assignment is followed by " , " except ChangedBY, which leads straight into the
            ' WHERE clause. A new column must go before ChangedBY or carry its own separator.
            SqlCommand1.CommandText = " Update Coupon " _
                & "Set ProfileID = " & mint_ProfileID.ToString & " , " _
                & "Title = " & mstr_Title & " , " _
                & "Descr = " & mstr_Descr & " , " _
                & "URL = " & mstr_URL & " , " _
                & "Expires = " & mstr_Expires & " , " _
                & "Email = " & mstr_Email & " , " _
                & "Phone = " & mstr_Phone & " , " _
                & "DisplayName = " & mstr_DisplayName & " , " _
                & "Address1 = " & mstr_Address1 & " , " _
                & "Address2 = " & mstr_Address2 & " , " _
                & "City = " & mstr_City & " , " _
                & "State = " & mstr_State & " , " _
                & "Zip = " & mstr_Zip & " , " _
                & "Approved = " & mint_Approved.ToString & " , " _
                & "ApprovedBy = " & mstr_ApprovedBy & " , " _
                & "Price = " & mdec_Price.ToString & " , " _
                & "Notes = " & mstr_Notes & " , " _
                & "Reference = " & mstr_Reference & " , " _
                & "CreatedByFirstName = " & mstr_CreatedByFirstName & " , " _
                & "CreatedByLastName = " & mstr_CreatedByLastName & " , " _
                & "CreatedByEmail = " & mstr_CreatedByEmail & " , " _
                & "CreatedByPhone = " & mstr_CreatedByPhone & " , " _
                & "DateChanged = " & mstr_DateChanged & " , " _
                & "ChangedBY = " & mstr_ChangedBY _
                & " Where CouponID = " & mint_CouponID.ToString

            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            SqlConnection1.Close()

            Return "Coupon Saved"
        Catch ex As Exception
            Return ex.Message
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Function
    ''' <summary>
    ''' Deletes only the row matching mint_CouponID. Like UpdateCoupon, it returns "Coupon Deleted"
    ''' whether or not a row matched, and the exception message on failure.
    ''' </summary>
    Public Function DeleteCoupon() As String
        Try
            SqlCommand1.CommandText = "Delete From Coupon Where CouponID = " & mint_CouponID.ToString

            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            SqlConnection1.Close()

            Return "Coupon Deleted"
        Catch ex As Exception
            Return ex.Message
        Finally
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try

    End Function
End Class
