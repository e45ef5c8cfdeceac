' Keeps one accounting package record in memory and saves it to the AccountingPackages table. Each
' method builds literal SQL text from the fields and runs it through a new IG_Data object. String
' properties hold their values already quoted with single quotes doubled, so insert, update and
' delete paste them into the SQL directly, while integers are appended with ToString. Update and
' delete act on the row named by AccountingPackageID, so set that property first. The read methods
' return DataTables or a typed row, the connection test branches on the package type, and the
' shared helpers find which package a revenue item, payment type or adjustment belongs to.
Imports System.Data
Imports System.Data.SqlClient
Imports BelreNo.WC_Globals
Public Class IG_AccountingPackages

#Region "Enum Declarations"

    ''' <summary>
    ''' Members get the implicit values 0 to 3 in the order declared (Quickbooks is 0,
    ''' QuickbooksOnline is 3), so reordering or inserting members changes the numbers any caller
    ''' has stored or passed in.
    ''' </summary>
    Public Enum AccountingPackageType
        Quickbooks
        MicrosoftDynamicsGP
        Intacct
        QuickbooksOnline
    End Enum

#End Region

#Region "Properties"
    Private mint_AccountingPackageID As Integer = 0
    Private mint_EntityID As Integer = 0
    ''' <summary>
    ''' String fields start as the two-character text '' so that an unset field becomes an empty SQL
    ''' string literal instead of leaving a gap in the statement text.
    ''' </summary>
    Private mstr_Name As String = "''"
    ''' <summary>
    ''' The integer flags go into the SQL as plain digits, and no range check is made on them here.
    ''' </summary>
    Private mint_UseQB As Integer = 0
    Private mint_UseMDGP As Integer = 0
    Private mstr_QB_ApplicationDirectory As String = "''"
    Private mstr_QB_CompanyFile As String = "''"
    Private mstr_MDGP_ConnectionString As String = "''"
    Public Property AccountingPackageID() As Integer
        Get
            Return mint_AccountingPackageID
        End Get
        Set(ByVal Value As Integer)
            mint_AccountingPackageID = Value
        End Set
    End Property
    Public Property EntityID() As Integer
        Get
            Return mint_EntityID
        End Get
        Set(ByVal Value As Integer)
            mint_EntityID = Value
        End Set
    End Property
    Public Property Name() As String
        Get
            Return mstr_Name
        End Get
        Set(ByVal Value As String)
            ' Wraps the value in quotes and doubles each embedded quote, e.g. Main's Books is
            ' stored as 'Main''s Books'; the getter returns this quoted form, not the text that
            ' was set.
            mstr_Name = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property UseQB() As Integer
        Get
            Return mint_UseQB
        End Get
        Set(ByVal Value As Integer)
            mint_UseQB = Value
        End Set
    End Property
    Public Property UseMDGP() As Integer
        Get
            Return mint_UseMDGP
        End Get
        Set(ByVal Value As Integer)
            mint_UseMDGP = Value
        End Set
    End Property
    Public Property QB_ApplicationDirectory() As String
        Get
            Return mstr_QB_ApplicationDirectory
        End Get
        Set(ByVal Value As String)
            mstr_QB_ApplicationDirectory = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property QB_CompanyFile() As String
        Get
            Return mstr_QB_CompanyFile
        End Get
        Set(ByVal Value As String)
            mstr_QB_CompanyFile = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property MDGP_ConnectionString() As String
        Get
            Return mstr_MDGP_ConnectionString
        End Get
        Set(ByVal Value As String)
            ' The connection string is stored in the same quoted form, so reading this property
            ' back gives SQL literal text rather than a string usable for connecting.
            mstr_MDGP_ConnectionString = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property

#End Region

    Public Sub New()

        ' This changes the culture of the whole calling thread, not only this object, so number
        ' and date formatting become en-US for all later code on the thread, including the
        ' ToString calls that build SQL here.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

    End Sub

    Public Sub InsertAccountingPackages()
        Try
            'Object declarations
            Dim DataObject As New IG_Data("")
            Dim InsertStatement As String
            ' AccountingPackageID is not in the column list and the return value of
            ' ExecuteInsertCommand is not kept, so after the insert this object's
            ' AccountingPackageID is unchanged; the AdAgreement classes, by contrast, store their
            ' new ID.
            InsertStatement = "Insert Into AccountingPackages(EntityID, Name, UseQB, UseMDGP, QB_ApplicationDirectory, QB_CompanyFile, MDGP_ConnectionString)VALUES(" _
            & mint_EntityID.ToString() & ", " _
            & mstr_Name & ", " _
            & mint_UseQB.ToString() & ", " _
            & mint_UseMDGP.ToString() & ", " _
            & mstr_QB_ApplicationDirectory & ", " _
            & mstr_QB_CompanyFile & ", " _
            & mstr_MDGP_ConnectionString & ")"
            DataObject.ExecuteInsertCommand(InsertStatement, Nothing, Nothing)
            DataObject.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub UpdateAccountingPackages()
        Try
            'Object declarations
            Dim DataObject As New IG_Data("")
            Dim UpdateStatement As String
            ' Every column is overwritten from the current fields, so any property not set since
            ' construction writes its default (0 or an empty string) over the stored value; load
            ' the row first if only some fields should change.
            UpdateStatement = "Update AccountingPackages " _
            & "Set EntityID = " & mint_EntityID.ToString() _
            & " , Name = " & mstr_Name _
            & " , UseQB = " & mint_UseQB.ToString() _
            & " , UseMDGP = " & mint_UseMDGP.ToString() _
            & " , QB_ApplicationDirectory = " & mstr_QB_ApplicationDirectory _
            & " , QB_CompanyFile = " & mstr_QB_CompanyFile _
            & " , MDGP_ConnectionString = " & mstr_MDGP_ConnectionString _
            & " Where AccountingPackageID = " & mint_AccountingPackageID.ToString()
            DataObject.ExecuteUpdateCommand(UpdateStatement, Nothing, Nothing)
            DataObject.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub DeleteAccountingPackages()
        Try
            'Object declarations
            Dim DataObject As New IG_Data("")
            Dim DeleteStatement As String
            ' The delete runs through ExecuteUpdateCommand; if AccountingPackageID is still 0 it
            ' matches only a row whose ID is 0.
            DeleteStatement = "Delete From AccountingPackages " _
            & "Where AccountingPackageID = " & mint_AccountingPackageID.ToString()
            DataObject.ExecuteUpdateCommand(DeleteStatement, Nothing, Nothing)
            DataObject.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Function GetAccountingPackages() As DataTable
        Dim ds As New DataTable()
        Try
            'Object declarations
            Dim DataObject As New IG_Data("")
            ' Returns every column of every package sorted by Name, or an empty table if there are
            ' no rows.
            DataObject.GetDataAdapter("Select * From AccountingPackages Order By Name", Nothing, Nothing, CommandType.Text, Nothing).Fill(ds)
            DataObject.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return ds
    End Function

    ''' <summary>
    ''' Method for connecting to the ERP. This method will return success if the connection is valid and false if not based on the type of
    ''' credentials that are passed in. This returns success if the connection to the SQL server is achieved.
    ''' </summary>
    ''' <param name="QB_ApplicationDirectory">Required for Quickbooks Desktop</param>
    ''' <param name="QB_CompanyFile">Required for Quickbooks Desktop</param>
    ''' <param name="MDGP_ConnectionString">Required for Microsoft DynamicsGP</param>
    ''' <param name="Intacct_CustomerID">Required for Intacct</param>
    ''' <param name="Intacct_UserID">Required for Intacct</param>
    ''' <param name="Intacct_UserPassword">Required for Intacct</param>
    ''' <returns>True if connection is successful or false if not</returns>
    Public Function TestAccountingPackageConnection(ByVal AccountingPackageType As AccountingPackageType,
                                                Optional ByVal QB_ApplicationDirectory As String = "",
                                                Optional ByVal QB_CompanyFile As String = "",
                                                Optional ByVal MDGP_ConnectionString As String = "",
                                                Optional ByVal Intacct_CustomerID As String = "",
                                                Optional ByVal Intacct_UserID As String = "",
                                                Optional ByVal Intacct_UserPassword As String = "",
                                                Optional ByVal AccountingPackageId As Integer? = Nothing) As Boolean
        ' Remains False when the type matches no case, so an enum value outside the four members
        ' returns False without an error.
        Dim ReturnValue As Boolean = False
        Try
            Select Case AccountingPackageType
                Case Belbenix.IG_AccountingPackages.AccountingPackageType.Quickbooks
                    Dim QuickBooks = New IG_QuickBooks
                    ' The result shows only whether ConnectToQuickBooks succeeded; the connection
                    ' is closed at once, and if the connect call throws, the close is skipped and
                    ' the exception reaches the caller.
                    ReturnValue = QuickBooks.ConnectToQuickBooks(QB_ApplicationDirectory, QB_CompanyFile)
                    QuickBooks.CloseQuickBooksConnection()
                Case Belbenix.IG_AccountingPackages.AccountingPackageType.MicrosoftDynamicsGP
                    ' Tests the connection string passed as an argument, not the quoted
                    ' MDGP_ConnectionString stored on this object.
                    Dim MDGP = New IG_MicrosoftDynamics_GP(MDGP_ConnectionString)
                    ReturnValue = MDGP.TestConnectToGP
                Case Belbenix.IG_AccountingPackages.AccountingPackageType.Intacct
                    Dim intacct As New TelviTo.WC_Intacct(Intacct_CustomerID, Intacct_UserID, Intacct_UserPassword)
                    ReturnValue = intacct.TestConnectToIntacct()
                Case Belbenix.IG_AccountingPackages.AccountingPackageType.QuickbooksOnline
                    ' QuickBooks Online is tested by a stored package id rather than by
                    ' credentials, so a missing id fails at once with ArgumentNullException.
                    If Not AccountingPackageId.HasValue Then Throw New ArgumentNullException("AccountingPackageId", "AccountingPackageId is required")
                    Dim APIClient = New SyvaLio.WebAPIClient
                    ' Success is taken to mean that GetCompanyInfo did not throw and its return
                    ' value is ignored, so a failure here shows up as an exception from this
                    ' method, never as a False result.
                    APIClient.QuickBooksOnline.GetCompanyInfo(AccountingPackageId.Value)
                    ReturnValue = True
            End Select
        Catch ex As Exception
            Throw ex
        End Try
        Return ReturnValue
    End Function

    Public Function GetAccountingPackagesList(Optional ByVal PackageType As Integer = 0, Optional ByVal IncludeBlankRow As Boolean = True, Optional ByVal NoneText As String = "None") As DataTable
        Dim ds As New DataTable()
        Try
            'Object declarations
            Dim DataObject As New IG_Data("")
            ' Columns are created first in Name, AccountingPackageID order so that NewDataRow(0)
            ' and NewDataRow(1) below can index them; Fill later maps the query's columns onto
            ' them by name.
            Dim NameColumn As New DataColumn("Name", GetType(String))
            Dim AccountingPackageID As New DataColumn("AccountingPackageID", GetType(Integer))

            ds.Columns.Add(NameColumn)
            ds.Columns.Add(AccountingPackageID)

            ' A row holding NoneText with ID 0 is added before the query results, so it always
            ' comes first and 0 can stand for no package.
            Dim NewDataRow As DataRow = ds.NewRow
            NewDataRow(0) = NoneText
            NewDataRow(1) = 0
            ds.Rows.Add(NewDataRow)

            Dim WhereClause As String = ""
            ' A PackageType of 0 or less means no filter; PackageType 2, for example, produces "
            ' Where PackageType = 2".
            If PackageType > 0 Then
                WhereClause = " Where PackageType = " & PackageType.ToString()
            End If
            ' Fill appends to the table, so the None row stays at the top and the packages follow
            ' sorted by Name.
            DataObject.GetDataAdapter("Select Name, AccountingPackageID From AccountingPackages " & WhereClause & " Order by Name", Nothing, Nothing, CommandType.Text, Nothing).Fill(ds)
            DataObject.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return ds
    End Function

    ''' <summary>
    ''' Returns the matching typed row, or, when no row has that ID, a blank row from
    ''' NewAccountingPackagesRow that is not added to the table; the result is never Nothing, so
    ''' callers test the row's contents, not null.
    ''' </summary>
    Public Function GetAccountingPackageDataRow(ByVal AccountingPackageID As Integer) As dsAccountingPackages.AccountingPackagesRow
        Dim AccountingPackagessDataTable As New dsAccountingPackages.AccountingPackagesDataTable()
        Dim AccountingPackageDataRow As dsAccountingPackages.AccountingPackagesRow
        Try
            'Object declarations
            Dim DataObject As New IG_Data("")
            DataObject.GetDataAdapter("Select * From AccountingPackages Where AccountingPackageID = " & AccountingPackageID.ToString(), Nothing, Nothing, CommandType.Text, Nothing).Fill(AccountingPackagessDataTable)
            DataObject.Dispose()
            ' If more than one row matches, only the first is returned.
            If AccountingPackagessDataTable.Rows.Count > 0 Then
                AccountingPackageDataRow = CType(AccountingPackagessDataTable.Rows(0), dsAccountingPackages.AccountingPackagesRow)
            Else
                AccountingPackageDataRow = AccountingPackagessDataTable.NewAccountingPackagesRow()
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return AccountingPackageDataRow
    End Function

#Region "Shared Functions"

    ''' <summary>
    '''  Indicates if Micrsoft Dynamics GP is in use
    ''' </summary>
    ''' <returns>True if AccountingPackage uses Microsoft Dynamics GP, otherwise false</returns>
    Public Function UsesMicrosoftDynamicsGPAccountingPackage() As Boolean
        Dim ReturnValue As Boolean = False
        Try
            'Object declarations
            Dim DataObject As New IG_Data("")
            ' Any count above zero of rows with PackageType 2 gives True; the scalar result goes
            ' through CInt, so the command must return a number.
            If CInt(DataObject.ExecuteScalarCommand("Select count(*) From AccountingPackages Where PackageType = 2", IG_Data.ExpectedType.NumberType, Nothing, Nothing)) > 0 Then ReturnValue = True
            DataObject.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return ReturnValue
    End Function

    ''' <summary>
    '''  Indicates if Quickbooks is in use
    ''' </summary>
    ''' <returns>True if AccountingPackage uses Quickbooks, otherwise false</returns>
    Public Function UsesQuickBooksAccountingPackage() As Boolean
        Dim ReturnValue As Boolean = False
        Try
            'Object declarations
            Dim DataObject As New IG_Data("")
            ' Uses the same count test as the method above, filtered on PackageType 1.
            If CInt(DataObject.ExecuteScalarCommand("Select count(*) From AccountingPackages Where PackageType = 1", IG_Data.ExpectedType.NumberType, Nothing, Nothing)) > 0 Then ReturnValue = True
            DataObject.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
        Return ReturnValue
    End Function

    ''' <summary>
    ''' Gets the accounting package id for a given revenue item number
    ''' </summary>
    Public Shared Function GetAccountingPackageIDForItemNum(ByVal ItemNum As Integer) As Integer
        ' The 0 set here is replaced by the query result, and any error is rethrown instead of
        ' returning 0.
        GetAccountingPackageIDForItemNum = 0
        Try
            Dim DataObject As New IG_Data("")
            ' The query has no Order By, so when several RevenueItems rows share the item number,
            ' Top 1 leaves it open which row's package is returned.
            GetAccountingPackageIDForItemNum = CInt(DataObject.ExecuteScalarCommand("Select top 1 AccountingPackageID From RevenueItems " & _
                                                                      " Where itemNum = " & ItemNum.ToString(), IG_Data.ExpectedType.NumberType, Nothing, Nothing))
            DataObject.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Gets the accounting package id for a given payment type
    ''' </summary>
    Public Shared Function GetAccountingPackageIDForPaymentTypeID(ByVal PaymentTypeID As Integer) As Integer
        GetAccountingPackageIDForPaymentTypeID = 0
        Try
            Dim DataObject As New IG_Data("")
            ' Works like the item-number lookup, run against PaymentTypes and keyed by
            ' PaymentTypeID.
            GetAccountingPackageIDForPaymentTypeID = CInt(DataObject.ExecuteScalarCommand("Select top 1 AccountingPackageID From PaymentTypes " & _
                                                                      " Where PaymentTypeID = " & PaymentTypeID.ToString(), IG_Data.ExpectedType.NumberType, Nothing, Nothing))
            DataObject.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Gets the accounting package ID from the adjusgment type ID
    ''' </summary>
    Public Shared Function GetAccountingPackageIDForAdjustmentTypeID(ByVal AdjustmentTypeID As Integer) As Integer
        GetAccountingPackageIDForAdjustmentTypeID = 0
        Try
            Dim DataObject As New IG_Data("")
            ' The package is read straight from the AdjustmentType row for the given type ID.
            GetAccountingPackageIDForAdjustmentTypeID = CInt(DataObject.ExecuteScalarCommand("Select top 1 AccountingPackageID From AdjustmentType " & _
                                                                      " Where AdjustmentTypeID = " & AdjustmentTypeID.ToString(), IG_Data.ExpectedType.NumberType, Nothing, Nothing))
            DataObject.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Function


    ''' <summary>
    ''' Get the AccountingPackageID from the AdjustmentId, used for adding a payment against an adjustment
    ''' </summary>
    Public Shared Function GetAccountingPackageIDForAdjustmentID(ByVal AdjustmentID As Integer) As Integer
        GetAccountingPackageIDForAdjustmentID = 0
        Try
            Dim DataObject As New IG_Data("")
            ' The join takes the package from the adjustment's type, not from the Adjustments row
            ' itself, so an adjustment whose type ID has no AdjustmentType row gives no result
            ' row.
            GetAccountingPackageIDForAdjustmentID = CInt(DataObject.ExecuteScalarCommand("Select top 1 AdjustmentType.AccountingPackageID From Adjustments " & _
                " Inner Join AdjustmentType ON Adjustments.AdjustmentTypeID = AdjustmentType.AdjustmentTypeID " & _
                " Where Adjustments.AdjustmentID = " & AdjustmentID.ToString(), IG_Data.ExpectedType.NumberType, Nothing, Nothing))
            DataObject.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Returns True if an AccountingPackageID is established for item number and payment type and they match. This is done by comparing them in the tables they are stored. 
    ''' And if they match it is good to use them together otherwise return false for a mismatch (since they can belong to different accountingpackageID) 
    ''' Example:  Quickbooks rev item feeds less than 100 and MDGP must be greater than 100, thus cannot intermingle these </summary>
    Public Shared Function AccountingPackageIDForItemNumAndPaymentTypeIDMatch(ByVal ItemNum As Integer, ByVal PaymentTypeID As Integer) As Boolean
        AccountingPackageIDForItemNumAndPaymentTypeIDMatch = False
        Try
            ' Runs two separate lookups and compares the results: an item on package 3 with a
            ' payment type on package 3 gives True, 3 against 5 gives False, and two lookups that
            ' both return 0 also count as a match.
            If GetAccountingPackageIDForItemNum(ItemNum) = GetAccountingPackageIDForPaymentTypeID(PaymentTypeID) Then
                AccountingPackageIDForItemNumAndPaymentTypeIDMatch = True
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region

End Class
