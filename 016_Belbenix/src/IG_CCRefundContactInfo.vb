' Holds one row of the CC_RefundContactInfo table and writes it to the database with hand-built
' SQL. Each string setter turns its input into a finished SQL string literal, so the Insert and
' Update statements can splice those fields in unchanged, while integer fields go in through
' ToString. Insert keeps the value returned by the IG_Data helper in ID, and Update and Delete
' pick their row by that ID, so ID must hold the right key before either of them runs. Each write
' method takes an optional connection and transaction and hands them to IG_Data, so the write can
' join work the caller already has open.
Imports System.Data.SqlClient
Imports System.Globalization

Public Class IG_CCRefundContactInfo
    ''' <summary>
    ''' Row key: InsertCC_RefundContactInfo fills it from the insert helper's return value, and
    ''' Update and Delete read it in their Where ID clause; it is 0 after construction.
    ''' </summary>
    Private mint_ID As Integer
    Private mstr_Name As String
    Private mstr_Address1 As String
    Private mstr_Address2 As String
    Private mstr_City As String
    Private mstr_State As String
    Private mstr_Zip As String
    Private mstr_ZipExt As String
    Private mstr_County As String
    Private mstr_Country As String
    Private mstr_Phone As String
    Private mstr_Ext As String
    Private mstr_Email As String
    ''' <summary>
    ''' Kept and written as a plain number, so whatever integer the caller sets, for example 1 or 0,
    ''' goes into the IsCCAddress column unquoted.
    ''' </summary>
    Private mint_IsCCAddress As Integer
    ''' <summary>
    ''' Written to the CC_TransactionID column; the property and field names drop the underscore
    ''' that the column name has.
    ''' </summary>
    Private mint_CCTransactionID As Integer


    Public Property ID() As Integer
        Get
            Return mint_ID
        End Get
        Set(ByVal value As Integer)
            mint_ID = value
        End Set
    End Property
    ''' <summary>
    ''' The getter returns the quoted form, not the text that was set: setting Name to O'Neil makes
    ''' Name return 'O''Neil', outer quotes included.
    ''' </summary>
    Public Property Name() As String
        Get
            Return mstr_Name
        End Get
        Set(ByVal value As String)
            ' Doubling each apostrophe and wrapping the result in single quotes yields a T-SQL
            ' string literal, and every string setter below repeats this. Feeding a getter's
            ' result back into the setter quotes it a second time, so 'O''Neil' would become
            ' '''O''''Neil'''.
            mstr_Name = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property Address1() As String
        Get
            Return mstr_Address1
        End Get
        Set(ByVal value As String)
            mstr_Address1 = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property Address2() As String
        Get
            Return mstr_Address2
        End Get
        Set(ByVal value As String)
            mstr_Address2 = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property City() As String
        Get
            Return mstr_City
        End Get
        Set(ByVal value As String)
            mstr_City = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property State() As String
        Get
            Return mstr_State
        End Get
        Set(ByVal value As String)
            mstr_State = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property Zip() As String
        Get
            Return mstr_Zip
        End Get
        Set(ByVal value As String)
            mstr_Zip = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property ZipExt() As String
        Get
            Return mstr_ZipExt
        End Get
        Set(ByVal value As String)
            mstr_ZipExt = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property County() As String
        Get
            Return mstr_County
        End Get
        Set(ByVal value As String)
            mstr_County = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property Country() As String
        Get
            Return mstr_Country
        End Get
        Set(ByVal value As String)
            mstr_Country = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property Phone() As String
        Get
            Return mstr_Phone
        End Get
        Set(ByVal value As String)
            mstr_Phone = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property Ext() As String
        Get
            Return mstr_Ext
        End Get
        Set(ByVal value As String)
            mstr_Ext = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property Email() As String
        Get
            Return mstr_Email
        End Get
        Set(ByVal value As String)
            mstr_Email = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property IsCCAddress() As Integer
        Get
            Return mint_IsCCAddress
        End Get
        Set(ByVal value As Integer)
            mint_IsCCAddress = value
        End Set
    End Property
    Public Property CCTransactionID() As Integer
        Get
            Return mint_CCTransactionID
        End Get
        Set(ByVal value As Integer)
            mint_CCTransactionID = value
        End Set
    End Property
    ''' <summary>
    ''' Every string field starts as two apostrophes, the literal for an empty string, so fields
    ''' never set still give valid SQL such as Email = ''; integer fields start at 0.
    ''' </summary>
    Public Sub New()
        mint_ID = 0
        mstr_Name = "''"
        mstr_Address1 = "''"
        mstr_Address2 = "''"
        mstr_City = "''"
        mstr_State = "''"
        mstr_Zip = "''"
        mstr_ZipExt = "''"
        mstr_County = "''"
        mstr_Country = "''"
        mstr_Phone = "''"
        mstr_Ext = "''"
        mstr_Email = "''"
        mint_IsCCAddress = 0
        mint_CCTransactionID = 0

        ' Changes the culture of the calling thread, not just of this object, and the change stays
        ' in effect after the constructor returns; later number-to-text conversions on that thread
        ' use en-US formatting.
        Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
    End Sub
    ''' <summary>
    ''' Builds an INSERT from the current field values and stores the helper's return value in ID,
    ''' so an Update or Delete called afterward on the same object uses that value.
    ''' </summary>
    Public Sub InsertCC_RefundContactInfo(Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim objData As New IG_Data("")
            Dim strSQL As String

            ' The string fields already carry their quotes, so they are concatenated bare; with
            ' constructor defaults the VALUES list reads '', '', ... '', 0, 0.
            strSQL = "Insert Into CC_RefundContactInfo(Name, Address1, Address2, City, State, Zip, ZipExt, County, Country, Phone, Ext, Email, IsCCAddress, CC_TransactionID)" & _
                "VALUES(" & mstr_Name & ", " & mstr_Address1 & ", " & mstr_Address2 & ", " & mstr_City & ", " & _
                mstr_State & ", " & mstr_Zip & ", " & mstr_ZipExt & ", " & mstr_County & ", " & mstr_Country & ", " & _
                mstr_Phone & ", " & mstr_Ext & ", " & mstr_Email & ", " & mint_IsCCAddress.ToString & ", " & _
                mint_CCTransactionID.ToString & ")"

            ' When no connection is given, both Nothing values are passed, so any
            ' TransactionObject argument is not handed on.
            If (TransactionConnection Is Nothing) Then
                mint_ID = objData.ExecuteInsertCommand(strSQL, Nothing, Nothing)
            Else
                mint_ID = objData.ExecuteInsertCommand(strSQL, TransactionConnection, TransactionObject)
            End If

            ' Disposed here in both branches, while Update and Delete dispose only when no
            ' connection was supplied.
            objData.Dispose()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Overwrites every column of the row whose ID matches the ID field, including columns whose
    ''' properties the caller never set; those go in as '' or 0.
    ''' </summary>
    Public Sub UpdateCC_RefundContactInfo(Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim objData As New IG_Data("")
            Dim strSQL As String

            strSQL = "Update CC_RefundContactInfo " & _
                "Set Name = " & mstr_Name & " , " & _
                    "Address1 = " & mstr_Address1 & " , " & _
                    "Address2 = " & mstr_Address2 & " , " & _
                    "City = " & mstr_City & " , " & _
                    "State = " & mstr_State & " , " & _
                    "Zip = " & mstr_Zip & " , " & _
                    "ZipExt = " & mstr_ZipExt & " , " & _
                    "County = " & mstr_County & " , " & _
                    "Country = " & mstr_Country & " , " & _
                    "Phone = " & mstr_Phone & " , " & _
                    "Ext = " & mstr_Ext & " , " & _
                    "Email = " & mstr_Email & " , " & _
                    "IsCCAddress = " & mint_IsCCAddress.ToString & " , " & _
                    "CC_TransactionID = " & mint_CCTransactionID.ToString & " " & _
                "Where ID = " & mint_ID.ToString

            ' Connection and transaction are passed through unchanged, Nothing included.
            objData.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)

            ' The helper is disposed only when the method ran without a caller connection.
            If (TransactionConnection Is Nothing) Then
                objData.Dispose()
            End If

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the row matched by ID; if ID is still 0 from construction, the statement targets ID
    ''' = 0.
    ''' </summary>
    Public Sub DeleteCC_RefundContactInfo(Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim objData As New IG_Data("")
            Dim strSQL As String

            strSQL = "Delete From CC_RefundContactInfo Where ID = " & mint_ID.ToString

            objData.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)

            If (TransactionConnection Is Nothing) Then
                objData.Dispose()
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


End Class
