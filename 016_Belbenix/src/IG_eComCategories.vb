' Represents one eCom category and saves it to eCom_Categories with concatenated SQL, quoting
' names and descriptions in their setters as ready literals. Inserts and updates stamp the current
' time, and deleting a category first moves its child categories up a level.
Imports System.Data.SqlClient
Imports System.Globalization
Imports System.Threading

Public Class IG_eComCategories
    Private mint_eComcategoryID As Integer
    Private mstr_eComcategory As String
    Private mstr_eComcategoryDescr As String
    Public Property eComcategoryID() As Integer
        Get
            Return mint_eComcategoryID
        End Get
        Set(ByVal Value As Integer)
            mint_eComcategoryID = Value
        End Set
    End Property
    Public Property eComCategory() As String
        Get
            Return mstr_eComcategory
        End Get
        Set(ByVal Value As String)
            mstr_eComcategory = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property eComcategoryDescr() As String
        Get
            Return mstr_eComcategoryDescr
        End Get
        Set(ByVal Value As String)
            mstr_eComcategoryDescr = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Sub New()
        mint_eComcategoryID = 0
        mstr_eComcategory = "''"
        mstr_eComcategoryDescr = "''"
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
    End Sub

    Public Sub InserteComCategory()

        Try
            Dim objData As New IG_Data("")
            ' Whatever ExecuteInsertCommand returns is stored as the category ID used by Update
            ' and Delete; DateTime.Now.ToString follows the thread culture, month before day under
            ' the en-US culture set in the constructor.
            mint_eComcategoryID = objData.ExecuteInsertCommand("Insert Into eCom_Categories(ECOM_Category, ECOM_Desc, DateCreated)" & _
                   "VALUES(" & mstr_eComcategory & ", " & mstr_eComcategoryDescr & ", '" & DateTime.Now.ToString & "')", Nothing, Nothing)

            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Public Sub UpdateeComCategory()

        Try
            Dim objData As New IG_Data("")
         ' The user name does not pass through a setter, so its quotes are doubled here.
         objData.ExecuteUpdateCommand("Update eCom_Categories Set ECOM_Category = " & mstr_eComcategory & " , ECOM_Desc = " & mstr_eComcategoryDescr & " , DateChanged = '" & DateTime.Now.ToString & "' , ChangedBy = '" & Replace(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username, "'", "''") & "' Where ECOM_categoryID = " & mint_eComcategoryID.ToString, Nothing, Nothing)

            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Public Sub DeleteeComCategory()

        Try
            Dim objData As New IG_Data("")
            ' Must run before the DELETE, since the subquery reads the deleted row's own parent:
            ' deleting category 5 whose parent is 2 moves 5's children under 2. A missing or NULL
            ' parent gives 0.
            objData.ExecuteUpdateCommand("Update eCom_Categories set ecom_parentcategoryid = isnull((select ecom_parentcategoryid from ecom_categories where ecom_categoryid = " & mint_eComcategoryID.ToString & "), 0) where ecom_parentcategoryid = " & mint_eComcategoryID.ToString & "", Nothing, Nothing)

         ' Removes the category row; its item links go next in a separate statement, with no
         ' transaction around the three commands.
         objData.ExecuteDeleteCommand("Delete From eCom_Categories Where ECOM_categoryID = " & mint_eComcategoryID.ToString, Nothing, Nothing)

            'Delete items from lookup table
            objData.ExecuteDeleteCommand("DELETE FROM eCom_ItemCategory WHERE CategoryID = " & mint_eComcategoryID.ToString, Nothing, Nothing)

            objData.Dispose()
        Catch ex As Exception
            Throw ex
        End Try

    End Sub
End Class
