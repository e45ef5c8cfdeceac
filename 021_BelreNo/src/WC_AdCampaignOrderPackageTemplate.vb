''' <summary>
''' Holds one package-template record and writes it to the AdCampaignOrderPackageTemplate table by
''' building plain SQL text from its fields. The Name setter stores the value already wrapped as a
''' quoted SQL literal. The integer fields are written with ToString. Together these let the insert,
''' update and delete methods splice the fields straight into their statements. Insert stores the
''' number returned by ExecuteInsertCommand as the ID, and update and delete select the row by that
''' ID, so an object must carry a real ID (its default is 0) before updating or deleting. Each
''' method takes an optional connection and transaction, which are passed on to WC_Data only when a
''' connection is given.
''' </summary>
Public Class WC_AdCampaignOrderPackageTemplate
    Private mint_AdCampaignOrderPackageTemplateID As Int32 = 0
    Public Property AdCampaignOrderPackageTemplateID() As Int32
        Get
            Return mint_AdCampaignOrderPackageTemplateID
        End Get
        Set(ByVal Value As Int32)
            mint_AdCampaignOrderPackageTemplateID = Value
        End Set
    End Property

    ''' <summary>
    ''' The default is two apostrophes, the SQL literal for an empty string, so an insert with no
    ''' Name set still produces a complete VALUES list.
    ''' </summary>
    Private mstr_Name As String = "''"
    Public Property Name() As String
        Get
            ' Returns the quoted, escaped form, not the value that was set: after Name = "O'Neil"
            ' this returns 'O''Neil', and assigning that back to Name would wrap and escape it a
            ' second time.
            Return mstr_Name
        End Get
        Set(ByVal Value As String)
            ' Doubles each apostrophe and adds enclosing apostrophes; a Nothing value throws here
            ' because Replace is called on it.
            mstr_Name = "'" & Value.Replace("'", "''") & "'"
        End Set
    End Property

    Private mint_WebPage As Int32 = 0
    Public Property WebPage() As Int32
        Get
            Return mint_WebPage
        End Get
        Set(ByVal Value As Int32)
            mint_WebPage = Value
        End Set
    End Property

    Private mint_BusinessDirectory As Int32 = 0
    Public Property BusinessDirectory() As Int32
        Get
            Return mint_BusinessDirectory
        End Get
        Set(ByVal Value As Int32)
            mint_BusinessDirectory = Value
        End Set
    End Property

    Private mint_HomePage As Int32 = 0
    Public Property HomePage() As Int32
        Get
            Return mint_HomePage
        End Get
        Set(ByVal Value As Int32)
            mint_HomePage = Value
        End Set
    End Property

    Private mint_Industry As Int32 = 0
    Public Property Industry() As Int32
        Get
            Return mint_Industry
        End Get
        Set(ByVal Value As Int32)
            mint_Industry = Value
        End Set
    End Property

    Private mint_Category As Int32 = 0
    Public Property Category() As Int32
        Get
            Return mint_Category
        End Get
        Set(ByVal Value As Int32)
            mint_Category = Value
        End Set
    End Property

    ''' <summary>
    ''' Builds the INSERT from the stored fields and replaces the ID with what ExecuteInsertCommand
    ''' returns, so the same object can then be updated or deleted without reloading.
    ''' </summary>
    Public Sub InsertAdCampaignOrderPackageTemplate(Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim strSQL As String = "Insert Into AdCampaignOrderPackageTemplate(" & _
                                    "Name, " & _
                                    "WebPage, " & _
                                    "BusinessDirectory, " & _
                                    "HomePage, " & _
                                    "Industry, " & _
                                    "Category" & _
                                    ")" & _
                                    "VALUES(" & _
                                    mstr_Name & ", " & _
                                    mint_WebPage.ToString & ", " & _
                                    mint_BusinessDirectory.ToString & ", " & _
                                    mint_HomePage.ToString & ", " & _
                                    mint_Industry.ToString & ", " & _
                                    mint_Category.ToString & _
                                    ")"
            Dim data As WC_Data = New WC_Data("")
            ' With no connection given, both transaction arguments go to WC_Data as Nothing, and a
            ' TransactionObject passed on its own is ignored.
            If TransactionConnection IsNot Nothing Then
                mint_AdCampaignOrderPackageTemplateID = data.ExecuteInsertCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                mint_AdCampaignOrderPackageTemplateID = data.ExecuteInsertCommand(strSQL, Nothing, Nothing)
            End If
            data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Writes every column back, matched on the stored ID; with the default ID of 0 the WHERE
    ''' clause targets ID 0.
    ''' </summary>
    Public Sub UpdateAdCampaignOrderPackageTemplate(Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            Dim strSQL As String = "Update AdCampaignOrderPackageTemplate " & _
                                    "Set Name = " & mstr_Name & _
                                    " , WebPage = " & mint_WebPage.ToString & _
                                    " , BusinessDirectory = " & mint_BusinessDirectory.ToString & _
                                    " , HomePage = " & mint_HomePage.ToString & _
                                    " , Industry = " & mint_Industry.ToString & _
                                    " , Category = " & mint_Category.ToString & _
                                    " Where AdCampaignOrderPackageTemplateID = " & mint_AdCampaignOrderPackageTemplateID.ToString
            Dim data As WC_Data = New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                data.ExecuteUpdateCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                data.ExecuteUpdateCommand(strSQL, Nothing, Nothing)
            End If
            data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub DeleteAdCampaignOrderPackageTemplate(Optional ByVal TransactionConnection As SqlClient.SqlConnection = Nothing, Optional ByVal TransactionObject As SqlClient.SqlTransaction = Nothing)
        Try
            ' Only the ID takes part in the delete; the other fields need not be set.
            Dim strSQL As String = "Delete From AdCampaignOrderPackageTemplate Where AdCampaignOrderPackageTemplateID = " & mint_AdCampaignOrderPackageTemplateID.ToString
            Dim data As WC_Data = New WC_Data("")
            If TransactionConnection IsNot Nothing Then
                data.ExecuteDeleteCommand(strSQL, TransactionConnection, TransactionObject)
            Else
                data.ExecuteDeleteCommand(strSQL, Nothing, Nothing)
            End If
            data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class
