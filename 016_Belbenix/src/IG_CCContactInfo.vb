' Holds one row of the CC_ContactInfo table and writes it back as SQL text through IG_Data. Each
' string property setter turns its input into a quoted SQL literal, so the fields can be
' concatenated straight into the statements, and the getters return that quoted form rather than
' the raw text. InsertCC_ContactInfo stores the value returned by ExecuteInsertCommand in ID.
' UpdateCC_ContactInfo and DeleteCC_ContactInfo use ID in their WHERE clauses, so the caller must
' set ID or run an earlier insert first. All three methods take an optional connection and
' transaction and hand them to IG_Data, so several writes can share one transaction.
Imports System.Data.SqlClient
Public Class IG_CCContactInfo
    Private mint_ID As Integer = 0
    Public Property ID() As Integer
        Get
            Return mint_ID
        End Get
        Set(ByVal Value As Integer)
            mint_ID = Value
        End Set
    End Property
    ''' <summary>
    ''' Starts as '' (the SQL literal for an empty string), so an unset field inserts an empty
    ''' string and the statement still parses; every string field below follows the same pattern.
    ''' </summary>
    Private mstr_Name As String = "''"
    Public Property Name() As String
        Get
            Return mstr_Name
        End Get
        Set(ByVal Value As String)
            ' Wraps the value in single quotes and doubles each embedded apostrophe: O'Neil is
            ' stored as 'O''Neil'. Reading Name returns that quoted text, so copying one object's
            ' Name into another's quotes it a second time.
            mstr_Name = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property
    Private mstr_Address1 As String = "''"
    Public Property Address1() As String
        Get
            Return mstr_Address1
        End Get
        Set(ByVal Value As String)
            mstr_Address1 = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property
    Private mstr_Address2 As String = "''"
    Public Property Address2() As String
        Get
            Return mstr_Address2
        End Get
        Set(ByVal Value As String)
            mstr_Address2 = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property
    Private mstr_City As String = "''"
    Public Property City() As String
        Get
            Return mstr_City
        End Get
        Set(ByVal Value As String)
            mstr_City = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property
    Private mstr_State As String = "''"
    Public Property State() As String
        Get
            Return mstr_State
        End Get
        Set(ByVal Value As String)
            mstr_State = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property
    Private mstr_Zip As String = "''"
    Public Property Zip() As String
        Get
            Return mstr_Zip
        End Get
        Set(ByVal Value As String)
            mstr_Zip = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property
    Private mstr_ZipExt As String = "''"
    Public Property ZipExt() As String
        Get
            Return mstr_ZipExt
        End Get
        Set(ByVal Value As String)
            mstr_ZipExt = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property
    Private mstr_County As String = "''"
    Public Property County() As String
        Get
            Return mstr_County
        End Get
        Set(ByVal Value As String)
            mstr_County = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property
    Private mstr_Country As String = "''"
    Public Property Country() As String
        Get
            Return mstr_Country
        End Get
        Set(ByVal Value As String)
            mstr_Country = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property
    Private mstr_Phone As String = "''"
    Public Property Phone() As String
        Get
            Return mstr_Phone
        End Get
        Set(ByVal Value As String)
            mstr_Phone = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property
    Private mstr_Ext As String = "''"
    Public Property Ext() As String
        Get
            Return mstr_Ext
        End Get
        Set(ByVal Value As String)
            mstr_Ext = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property
    Private mstr_Email As String = "''"
    Public Property Email() As String
        Get
            Return mstr_Email
        End Get
        Set(ByVal Value As String)
            mstr_Email = "'" + Replace(Value, "'", "''") + "'"
        End Set
    End Property
    ''' <summary>
    ''' Integer fields go into the SQL through ToString with no quoting, and default to 0.
    ''' </summary>
    Private mint_IsCCAddress As Integer = 0
    Public Property IsCCAddress() As Integer
        Get
            Return mint_IsCCAddress
        End Get
        Set(ByVal Value As Integer)
            mint_IsCCAddress = Value
        End Set
    End Property
    Private mint_CCTransactionID As Integer = 0
    Public Property CCTransactionID() As Integer
        Get
            Return mint_CCTransactionID
        End Get
        Set(ByVal Value As Integer)
            mint_CCTransactionID = Value
        End Set
    End Property

    Private mint_IsRefund As Integer = 0
    Public Property IsRefund() As Integer
        Get
            Return mint_IsRefund
        End Get
        Set(ByVal Value As Integer)
            mint_IsRefund = Value
        End Set
    End Property

    ''' <summary>
    ''' Sets the culture of the calling thread, not just this object, to en-US. The change stays on
    ''' that thread after this object is gone and affects later formatting and parsing there.
    ''' </summary>
    Public Sub New()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub
    ''' <summary>
    ''' Both parameters are optional. When TransactionConnection is Nothing, Nothing is passed for
    ''' both, so a TransactionObject given without a connection is not used.
    ''' </summary>
    Public Sub InsertCC_ContactInfo(Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            Dim oData As New IG_Data("")
            Dim SQL As String = _
                "Insert Into CC_ContactInfo(Name, Address1, Address2, City, State, Zip, ZipExt, County, Country, Phone, Ext, Email, IsCCAddress, CC_TransactionID, IsRefund)" _
                & "VALUES(" + _
                mstr_Name + ", " + _
                mstr_Address1 + ", " + _
                mstr_Address2 + ", " + _
                mstr_City + ", " + _
                mstr_State + ", " + _
                mstr_Zip + ", " + _
                mstr_ZipExt + ", " + _
                mstr_County + ", " + _
                mstr_Country + ", " + _
                mstr_Phone + ", " + _
                mstr_Ext + ", " + _
                mstr_Email + ", " + _
                mint_IsCCAddress.ToString + ", " + _
                mint_CCTransactionID.ToString + ", " & _
                mint_IsRefund & ")"
            If TransactionConnection Is Nothing Then
                ' ID is replaced with whatever ExecuteInsertCommand returns, and later Update and
                ' Delete calls on this object key on that value.
                mint_ID = oData.ExecuteInsertCommand(SQL, Nothing, Nothing)
            Else
                mint_ID = oData.ExecuteInsertCommand(SQL, TransactionConnection, TransactionObject)
            End If
            ' Here the IG_Data instance is disposed whether or not a caller connection was
            ' supplied, which differs from the update and delete methods.
            oData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites every column of the row whose ID equals mint_ID. With ID still at its default of 0,
    ''' the WHERE clause is ID = 0.
    ''' </summary>
    Public Sub UpdateCC_ContactInfo(Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            Dim oData As New IG_Data("")
            Dim SQL As String = _
                "Update CC_ContactInfo Set " _
                    + "Name = " + mstr_Name + " , " + _
                    "Address1 = " + mstr_Address1 + " , " + _
                    "Address2 = " + mstr_Address2 + " , " + _
                    "City = " + mstr_City + " , " + _
                    "State = " + mstr_State + " , " + _
                    "Zip = " + mstr_Zip + " , " + _
                    "ZipExt = " + mstr_ZipExt + " , " + _
                    "County = " + mstr_County + " , " + _
                    "Country = " + mstr_Country + " , " + _
                    "Phone = " + mstr_Phone + " , " + _
                    "Ext = " + mstr_Ext + " , " + _
                    "Email = " + mstr_Email + " , " + _
                    "IsCCAddress = " + mint_IsCCAddress.ToString + " , " + _
                    "CC_TransactionID = " + mint_CCTransactionID.ToString + " , " + _
                    "IsRefund = " & mint_IsRefund & " " + _
                     "Where ID = " + mint_ID.ToString

            ' The connection and transaction are passed through as given, including Nothing.
            oData.ExecuteUpdateCommand(SQL, TransactionConnection, TransactionObject)
            ' IG_Data is disposed only when no caller connection was passed; when a caller
            ' connection is used, the object is left undisposed.
            If TransactionConnection Is Nothing Then oData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Removes only the row keyed by mint_ID and touches no other CC_ContactInfo rows.
    ''' </summary>
    Public Sub DeleteCC_ContactInfo(Optional ByVal TransactionConnection As SqlConnection = Nothing, Optional ByVal TransactionObject As SqlTransaction = Nothing)
        Try
            Dim oData As New IG_Data("")
            Dim SQL As String = "Delete From CC_ContactInfo Where ID = " + mint_ID.ToString
            oData.ExecuteDeleteCommand(SQL, TransactionConnection, TransactionObject)
            If TransactionConnection Is Nothing Then oData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
End Class
