' Holds one row of the eCOM_Items table and persists it. The row covers an item's type, category,
' texts, price, URLs, tax, dates, restriction and teaser settings, download, inventory and
' ordering values. String properties keep their value pre-quoted as a SQL literal, and numbers
' become text under the en-US culture set by the constructor. This lets insert and update paste
' every field into one statement. Insert sets ItemID from ExecuteInsertCommand, and update and
' delete then find the row by that ItemID. Delete alone binds a parameter, runs in a transaction
' and also removes the item's custom field values.
Imports Microsoft.VisualBasic
Imports System
Imports System.Web
Imports System.Web.Security
Imports System.XML.XPath
Imports WC = BelreNo
Imports System.Globalization
''' <summary>
''' Insert writes every field except ItemID. Update writes every field except ItemID and
''' DateCreated, and uses ItemID only to select the row.
''' </summary>
Public Class IG_eComItems

    Private mint_ItemID As Integer
    ''' <summary>
    ''' Inactive and the other Integer settings are written as plain numbers with ToString. No check
    ''' here limits their range.
    ''' </summary>
    Private mint_Inactive As Integer
    Private mint_ItemTypeID As Integer
    Private mint_CategoryID As Integer
    Private mstr_Title As String
    Private mstr_Descr As String
    Private mint_SortOrder As Integer
    ''' <summary>
    ''' Declared Double despite the mdec_ prefix, so Price reaches SQL through Double.ToString.
    ''' Under en-US, 19.99 prints as 19.99. A culture with a decimal comma would print 19,99 and
    ''' shift every later value in the insert by one column.
    ''' </summary>
    Private mdec_Price As Double
    Private mstr_InfoURL As String
    Private mstr_IconURL As String
    Private mstr_ImageURL As String
    Private mstr_ImageLink As String
    Private mstr_SmallImageURL As String
    Private mstr_SmallImageLink As String
    Private mint_SalesTax As Integer
    ''' <summary>
    ''' The date fields are plain strings, not DateTime. Whatever text the caller gives is quoted
    ''' and sent unchanged, so its format is the caller's concern.
    ''' </summary>
    Private mstr_DateCreated As String
    Private mstr_DateChanged As String
    Private mstr_ChangedBy As String
    Private mint_RestrictForMembersOnly As Integer
    Private mint_RestrictForAffiliations As Integer
    Private mint_Expires As Integer
    Private mstr_StartDate As String
    Private mstr_EndDate As String
    ''' <summary>
    ''' This field lacks the underscore the other fields use. The ShowAsTeaserIfRestricted property
    ''' and both statements refer to it by this exact name.
    ''' </summary>
    Private mintShowAsTeaserIfRestricted As Integer
    Private mstr_TeaserMessage As String
    Private mstr_RestrictedMessage As String
    Private mint_ItemNum As Integer
    Private mint_ItemNum_SalesTax As Integer
    Private mint_ShippingAllowDownload As Integer
    Private mint_ContentID As Integer
    Private mint_DownloadAccessDays As Integer
    Private mstr_Keywords As String
    Private mint_LimitedInventory As Integer
    Private mint_MinOrder As Integer
    Private mstr_UnitOfMeasure As String
    Private mint_ProfileID As Integer

    Public Property ItemID() As Integer
        Get
            Return mint_ItemID
        End Get
        Set(ByVal value As Integer)
            mint_ItemID = value
        End Set
    End Property
    Public Property Inactive() As Integer
        Get
            Return mint_Inactive
        End Get
        Set(ByVal value As Integer)
            mint_Inactive = value
        End Set
    End Property
    Public Property ItemTypeID() As Integer
        Get
            Return mint_ItemTypeID
        End Get
        Set(ByVal value As Integer)
            mint_ItemTypeID = value
        End Set
    End Property
    Public Property CategoryID() As Integer
        Get
            Return mint_CategoryID
        End Get
        Set(ByVal value As Integer)
            mint_CategoryID = value
        End Set
    End Property
    Public Property Title() As String
        Get
            Return mstr_Title
        End Get
        Set(ByVal value As String)
            ' Like every String property here, the setter wraps the value in single quotes and
            ' doubles inner quotes, so Bob's Hat becomes 'Bob''s Hat'. The getter hands back that
            ' quoted form, so reading Title and assigning it again quotes it twice.
            mstr_Title = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property Descr() As String
        Get
            Return mstr_Descr
        End Get
        Set(ByVal value As String)
            mstr_Descr = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property SortOrder() As Integer
        Get
            Return mint_SortOrder
        End Get
        Set(ByVal value As Integer)
            mint_SortOrder = value
        End Set
    End Property
    Public Property Price() As Double
        Get
            Return mdec_Price
        End Get
        Set(ByVal value As Double)
            mdec_Price = value
        End Set
    End Property
    Public Property InfoURL() As String
        Get
            Return mstr_InfoURL
        End Get
        Set(ByVal value As String)
            mstr_InfoURL = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property IconURL() As String
        Get
            Return mstr_IconURL
        End Get
        Set(ByVal value As String)
            mstr_IconURL = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property ImageURL() As String
        Get
            Return mstr_ImageURL
        End Get
        Set(ByVal value As String)
            mstr_ImageURL = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property ImageLink() As String
        Get
            Return mstr_ImageLink
        End Get
        Set(ByVal value As String)
            mstr_ImageLink = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property SmallImageURL() As String
        Get
            Return mstr_SmallImageURL
        End Get
        Set(ByVal value As String)
            mstr_SmallImageURL = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property SmallImageLink() As String
        Get
            Return mstr_SmallImageLink
        End Get
        Set(ByVal value As String)
            mstr_SmallImageLink = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property SalesTax() As Integer
        Get
            Return mint_SalesTax
        End Get
        Set(ByVal value As Integer)
            mint_SalesTax = value
        End Set
    End Property
    Public Property DateCreated() As String
        Get
            Return mstr_DateCreated
        End Get
        Set(ByVal value As String)
            ' Only the insert writes DateCreated; the update leaves the stored creation date
            ' unchanged.
            mstr_DateCreated = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property DateChanged() As String
        Get
            Return mstr_DateChanged
        End Get
        Set(ByVal value As String)
            ' No timestamp or user is filled in automatically here. DateChanged and ChangedBy hold
            ' whatever the caller set, or '' if nothing was set.
            mstr_DateChanged = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property ChangedBy() As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(ByVal value As String)
            mstr_ChangedBy = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property RestrictForMembersOnly() As Integer
        Get
            Return mint_RestrictForMembersOnly
        End Get
        Set(ByVal value As Integer)
            mint_RestrictForMembersOnly = value
        End Set
    End Property
    Public Property RestrictForAffiliations() As Integer
        Get
            Return mint_RestrictForAffiliations
        End Get
        Set(ByVal value As Integer)
            mint_RestrictForAffiliations = value
        End Set
    End Property
    Public Property Expires() As Integer
        Get
            Return mint_Expires
        End Get
        Set(ByVal value As Integer)
            mint_Expires = value
        End Set
    End Property
    ''' <summary>
    ''' StartDate and EndDate go to the database as quoted text, so the caller must supply a format
    ''' the database can read.
    ''' </summary>
    Public Property StartDate() As String
        Get
            Return mstr_StartDate
        End Get
        Set(ByVal value As String)
            mstr_StartDate = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property EndDate() As String
        Get
            Return mstr_EndDate
        End Get
        Set(ByVal value As String)
            mstr_EndDate = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property ShowAsTeaserIfRestricted() As Integer
        Get
            Return mintShowAsTeaserIfRestricted
        End Get
        Set(ByVal value As Integer)
            mintShowAsTeaserIfRestricted = value
        End Set
    End Property
    Public Property TeaserMessage() As String
        Get
            Return mstr_TeaserMessage
        End Get
        Set(ByVal value As String)
            mstr_TeaserMessage = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property RestrictedMessage() As String
        Get
            Return mstr_RestrictedMessage
        End Get
        Set(ByVal value As String)
            mstr_RestrictedMessage = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property ItemNum() As Integer
        Get
            Return mint_ItemNum
        End Get
        Set(ByVal value As Integer)
            mint_ItemNum = value
        End Set
    End Property
    Public Property ItemNum_SalesTax() As Integer
        Get
            Return mint_ItemNum_SalesTax
        End Get
        Set(ByVal value As Integer)
            mint_ItemNum_SalesTax = value
        End Set
    End Property
    Public Property ShippingAllowDownload() As Integer
        Get
            Return mint_ShippingAllowDownload
        End Get
        Set(ByVal value As Integer)
            mint_ShippingAllowDownload = value
        End Set
    End Property
    Public Property ContentID() As Integer
        Get
            Return mint_ContentID
        End Get
        Set(ByVal value As Integer)
            mint_ContentID = value
        End Set
    End Property
    Public Property DownloadAccessDays() As Integer
        Get
            Return mint_DownloadAccessDays
        End Get
        Set(ByVal value As Integer)
            mint_DownloadAccessDays = value
        End Set
    End Property

    Public Property Keywords() As String
        Get
            Return mstr_Keywords
        End Get
        Set(ByVal value As String)
            mstr_Keywords = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property LimitedInventory() As Integer
        Get
            Return mint_LimitedInventory
        End Get
        Set(ByVal value As Integer)
            mint_LimitedInventory = value
        End Set
    End Property
    Public Property MinOrder() As Integer
        Get
            Return mint_MinOrder
        End Get
        Set(ByVal value As Integer)
            mint_MinOrder = value
        End Set
    End Property
    Public Property UnitOfMeasure() As String
        Get
            Return mstr_UnitOfMeasure
        End Get
        Set(ByVal value As String)
            mstr_UnitOfMeasure = "'" & Replace(value, "'", "''") & "'"
        End Set
    End Property
    Public Property ProfileID() As Integer
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal value As Integer)
            mint_ProfileID = value
        End Set
    End Property
    ''' <summary>
    ''' Numbers start at 0 and strings at '', the empty SQL literal. A freshly built item therefore
    ''' yields a complete insert even if most properties are never set.
    ''' </summary>
    Public Sub New()

        mint_ItemID = 0
        mint_Inactive = 0
        mint_ItemTypeID = 0
        mint_CategoryID = 0
        mstr_Title = "''"
        mstr_Descr = "''"
        mint_SortOrder = 0
        mdec_Price = 0
        mstr_InfoURL = "''"
        mstr_IconURL = "''"
        mstr_ImageURL = "''"
        mstr_ImageLink = "''"
        mstr_SmallImageURL = "''"
        mstr_SmallImageLink = "''"
        mint_SalesTax = 0
        mstr_DateCreated = "''"
        mstr_DateChanged = "''"
        mstr_ChangedBy = "''"
        mint_RestrictForMembersOnly = 0
        mint_RestrictForAffiliations = 0
        mint_Expires = 0
        mstr_StartDate = "''"
        mstr_EndDate = "''"
        mintShowAsTeaserIfRestricted = 0
        mstr_TeaserMessage = "''"
        mstr_RestrictedMessage = "''"
        mint_ItemNum = 0
        mint_ItemNum_SalesTax = 0
        mint_ShippingAllowDownload = 0
        mint_ContentID = 0
        mint_DownloadAccessDays = 0
        mstr_Keywords = "''"
        mint_LimitedInventory = 0
        mint_MinOrder = 0
        mstr_UnitOfMeasure = "''"
        mint_ProfileID = 0

        ' This changes the culture of the whole current thread, not just this object, so later
        ' formatting on the thread is affected too. The write methods rely on it to print decimals
        ' with a period.
        Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
    End Sub

    Public Sub InserteCOM_Items()
        Try
            Dim Data As New IG_Data("")

            ' The 35 columns and 35 values must stay in the same order; for example, UnitOfMeasure
            ' precedes MinOrder in both lists. The value returned by ExecuteInsertCommand is
            ' stored as ItemID for later update and delete calls.
            mint_ItemID = Data.ExecuteInsertCommand("Insert Into eCOM_Items(Inactive, ItemTypeID, CategoryID, Title, " _
                                                    & "Descr, SortOrder, Price, InfoURL, IconURL, ImageURL, " _
                                                    & "ImageLink, SmallImageURL, SmallImageLink, SalesTax, DateCreated, " _
                                                    & "DateChanged, ChangedBy, RestrictForMembersOnly, RestrictForAffiliations, " _
                                                    & "Expires, StartDate, EndDate,ShowAsTeaserIfRestricted, " _
                                                    & "TeaserMessage, RestrictedMessage, ItemNum, ShippingAllowDownload, " _
                                                    & "ContentID, DownloadAccessDays, Keywords, ItemNum_SalesTax, " _
                                                    & "LimitedInventory, UnitOfMeasure, MinOrder, ProfileID)" _
                                                    & "VALUES(" & mint_Inactive.ToString & ", " & mint_ItemTypeID.ToString & ", " _
                                                    & mint_CategoryID.ToString & ", " & mstr_Title & ", " & mstr_Descr & ", " _
                                                    & mint_SortOrder.ToString & ", " & mdec_Price.ToString & ", " & mstr_InfoURL & ", " _
                                                    & mstr_IconURL & ", " & mstr_ImageURL & ", " & mstr_ImageLink & ", " _
                                                    & mstr_SmallImageURL & ", " & mstr_SmallImageLink & ", " & mint_SalesTax.ToString & ", " _
                                                    & mstr_DateCreated & ", " & mstr_DateChanged & ", " & mstr_ChangedBy & ", " _
                                                    & mint_RestrictForMembersOnly.ToString & ", " & mint_RestrictForAffiliations.ToString & ", " _
                                                    & mint_Expires.ToString & ", " & mstr_StartDate & ", " & mstr_EndDate & ", " _
                                                    & mintShowAsTeaserIfRestricted.ToString & ", " & mstr_TeaserMessage & ", " _
                                                    & mstr_RestrictedMessage & ", " & mint_ItemNum.ToString & ", " _
                                                    & mint_ShippingAllowDownload.ToString & ", " & mint_ContentID.ToString & ", " _
                                                    & mint_DownloadAccessDays.ToString & ", " & mstr_Keywords & ", " _
                                                    & mint_ItemNum_SalesTax.ToString & ", " & mint_LimitedInventory.ToString & ", " _
                                                    & mstr_UnitOfMeasure & ", " & mint_MinOrder.ToString & ", " & mint_ProfileID.ToString & ")", Nothing, Nothing)

            Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Public Sub UpdateeCOM_Items()
        Try
            Dim Data As New IG_Data("")

            ' Rewrites 34 columns of the row whose ItemID matches the field. On an object whose
            ' ItemID was never set, it targets only a row with ItemID 0.
            Data.ExecuteUpdateCommand("Update eCOM_Items Set Inactive = " & mint_Inactive.ToString _
                                      & " , ItemTypeID = " & mint_ItemTypeID.ToString _
                                      & " , CategoryID = " & mint_CategoryID.ToString _
                                      & " , Title = " & mstr_Title _
                                      & " , Descr = " & mstr_Descr _
                                      & " , SortOrder = " & mint_SortOrder.ToString _
                                      & " , Price = " & mdec_Price.ToString _
                                      & " , InfoURL = " & mstr_InfoURL _
                                      & " , IconURL = " & mstr_IconURL _
                                      & " , ImageURL = " & mstr_ImageURL _
                                      & " , ImageLink = " & mstr_ImageLink _
                                      & " , SmallImageURL = " & mstr_SmallImageURL _
                                      & " , SmallImageLink = " & mstr_SmallImageLink _
                                      & " , SalesTax = " & mint_SalesTax.ToString _
                                      & " , DateChanged = " & mstr_DateChanged _
                                      & " , ChangedBy = " & mstr_ChangedBy _
                                      & " , RestrictForMembersOnly = " & mint_RestrictForMembersOnly.ToString _
                                      & " , RestrictForAffiliations = " & mint_RestrictForAffiliations.ToString _
                                      & " , Expires = " & mint_Expires.ToString _
                                      & " , StartDate = " & mstr_StartDate _
                                      & " , EndDate = " & mstr_EndDate _
                                      & " ,ShowAsTeaserIfRestricted = " & mintShowAsTeaserIfRestricted.ToString _
                                      & " , TeaserMessage = " & mstr_TeaserMessage _
                                      & " , RestrictedMessage = " & mstr_RestrictedMessage _
                                      & " , ItemNum = " & mint_ItemNum.ToString _
                                      & " , ShippingAllowDownload = " & mint_ShippingAllowDownload.ToString _
                                      & " , ContentID = " & mint_ContentID.ToString _
                                      & ", DownloadAccessDays = " & mint_DownloadAccessDays.ToString _
                                      & ", Keywords = " & mstr_Keywords _
                                      & ", ItemNum_SalesTax = " & mint_ItemNum_SalesTax.ToString _
                                      & ", LimitedInventory = " & mint_LimitedInventory.ToString _
                                      & ", UNitOfMeasure = " & mstr_UnitOfMeasure _
                                      & ", MinOrder = " & mint_MinOrder.ToString _
                                      & ", ProfileID = " & mint_ProfileID.ToString _
                                      & " Where ItemID = " & mint_ItemID.ToString, Nothing, Nothing)
            Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the item row and its custom field value rows in one batch inside a transaction.
    ''' ItemID is bound as a parameter instead of being pasted into the text.
    ''' </summary>
    Public Sub DeleteeCOM_Items()
        ' Declared outside the Try so the Catch can pass it to the rollback. It is still Nothing
        ' when the failure comes before BeginTransaction.
        Dim MyTran As SqlClient.SqlTransaction
        ' Created before the Try so the Catch can dispose it.
        Dim Data As New IG_Data("")
        Try
            Dim DeleteItem As String = "Delete From eCOM_Items Where ItemID = @ItemID"
            ' Both statements filter on the same @ItemID, so one parameter serves them.
            Dim DeleteCustomFieldValues As String = "Delete From eCom_ItemTypeCustomFieldItemValue Where ItemID = @ItemID"
            Dim CmdTxt As String

            Dim CmdData As New List(Of String)
            CmdData.AddRange(New String() {DeleteItem, DeleteCustomFieldValues})
            ' Joining with a semicolon gives one command text: the eCOM_Items delete, a semicolon,
            ' then the custom field value delete. SQL Server runs the two in that order as a
            ' single batch.
            CmdTxt = String.Join(";", CmdData)

            ' The parameter is declared as Int and given the current ItemID before execution, so
            ' the value needs no quoting.
            Data.AddParameterToSQLCommand("@ItemID", SqlDbType.Int)
            Data.SetSQLCommandParameterValue("@ItemID", mint_ItemID)

            ' The connection must be open before BeginTransaction can be called on it.
            Data.Connection.Open()
            MyTran = Data.Connection.BeginTransaction(IsolationLevel.ReadUncommitted)
            ' Passing the open connection and MyTran makes the batch run inside the transaction.
            ' The other write methods pass Nothing, Nothing instead.
            Data.ExecuteUpdateCommand(CmdTxt, Data.Connection, MyTran)
            ' Commit is reached only if the batch returned without throwing; any exception jumps
            ' to the Catch instead.
            MyTran.Commit()

            Data.Dispose()
        Catch ex As Exception
            ' On any failure, the transaction and the error go to IG_Data.RollBackTransaction.
            ' Data is then disposed and the exception is rethrown to the caller.
            IG_Data.RollBackTransaction(MyTran, ex)
            If Data IsNot Nothing Then
                Data.Dispose()
            End If
            Throw ex
        End Try
    End Sub
End Class
