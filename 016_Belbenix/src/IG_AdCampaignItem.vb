''' <summary>
''' Holds the values of one ad campaign line item and writes them to the AdCampaignItem table as SQL
''' text built by string concatenation, run through a new Belbenix.IG_Data for each call. Descr is
''' kept already quoted and escaped, and the constructor fixes the thread culture, so that every
''' value can be pasted straight into the SQL. InsertAdCampaignItem stores the returned value as
''' AdCampaignItemID. UpdateAdCampaignItem and DeleteAdCampaignItem pick their row by that ID, so it
''' must first come from an insert or be set through the property. Errors are rethrown to the
''' caller.
''' </summary>
Public Class IG_AdCampaignItem

    ''' <summary>
    ''' Key of the row; only used in the Where clause of Update and Delete, never written as a
    ''' column.
    ''' </summary>
    Private mint_AdCampaignItemID As Integer
    Private mint_AdCampaignID As Integer
    Private mint_ItemNum As Integer
    ''' <summary>
    ''' Holds the SQL literal form of the description, quotes included, not the raw text.
    ''' </summary>
    Private mstr_Descr As String
    Private mdbl_Quantity As Double
    Private mdbl_Rate As Double
    Private mdbl_TaxPercent As Double
    Private mdbl_TaxFlatFee As Double
    Private mint_DefaultServicePeriodMonths As Integer


    Public Property AdCampaignItemID() As Integer
        Get
            Return mint_AdCampaignItemID
        End Get
        Set(ByVal Value As Integer)
            mint_AdCampaignItemID = Value
        End Set
    End Property

    Public Property AdCampaignID() As Integer
        Get
            Return mint_AdCampaignID
        End Get
        Set(ByVal Value As Integer)
            mint_AdCampaignID = Value
        End Set
    End Property

    Public Property ItemNum() As Integer
        Get
            Return mint_ItemNum
        End Get
        Set(ByVal Value As Integer)
            mint_ItemNum = Value
        End Set
    End Property
    Public Property Descr() As String
        Get
            Return mstr_Descr
        End Get
        Set(ByVal Value As String)
            ' Wraps the text in single quotes and doubles any quote inside, so O'Neil is stored as
            ' 'O''Neil'. The getter returns this quoted form, so reading Descr and setting it
            ' again quotes it a second time.
            mstr_Descr = "'" & Replace(Value, "'", "''") & "'"
        End Set
    End Property
    Public Property Quantity() As Double
        Get
            Return mdbl_Quantity
        End Get
        Set(ByVal Value As Double)
            mdbl_Quantity = Value
        End Set
    End Property
    Public Property Rate() As Double
        Get
            Return mdbl_Rate
        End Get
        Set(ByVal Value As Double)
            mdbl_Rate = Value
        End Set
    End Property
    Public Property TaxPercent() As Double
        Get
            Return mdbl_TaxPercent
        End Get
        Set(ByVal Value As Double)
            mdbl_TaxPercent = Value
        End Set
    End Property
    Public Property TaxFlatFee() As Double
        Get
            Return mdbl_TaxFlatFee
        End Get
        Set(ByVal Value As Double)
            mdbl_TaxFlatFee = Value
        End Set
    End Property
    Public Property DefaultServicePeriodMonths() As Integer
        Get
            Return mint_DefaultServicePeriodMonths
        End Get
        Set(ByVal Value As Integer)
            mint_DefaultServicePeriodMonths = Value
        End Set
    End Property


    Public Sub New()
        mint_AdCampaignItemID = 0
        mint_AdCampaignID = 0
        mint_ItemNum = 0
        ' Two quote characters, the SQL literal for no text, so SQL built before Descr is set
        ' stays valid. DefaultServicePeriodMonths is not set here and keeps the Integer default of
        ' 0.
        mstr_Descr = "''"
        mdbl_Quantity = 0
        mdbl_Rate = 0
        mdbl_TaxPercent = 0
        mdbl_TaxFlatFee = 0
        ' Changes the culture of the whole calling thread, not just this object. Under en-US,
        ' Double.ToString writes 2.5 as "2.5"; a culture that writes "2,5" would add an extra
        ' value to the comma-separated SQL lists below.
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub

    Public Sub InsertAdCampaignItem()
        Try
            Dim cls_Data As New Belbenix.IG_Data("")
            Dim str_SQL As String

            ' The values must stay in the same order as the column list. Descr is added without
            ' further quoting because its field already holds a literal.
            str_SQL = "Insert Into AdCampaignItem" &
                        "(AdCampaignID, ItemNum, Descr, Quantity, Rate, TaxPercent, TaxFlatFee, DefaultServicePeriodMonths)" &
                        "VALUES(" &
                        mint_AdCampaignID.ToString & ", " &
                        mint_ItemNum.ToString & ", " &
                        mstr_Descr & ", " &
                        mdbl_Quantity.ToString & ", " &
                        mdbl_Rate.ToString & ", " &
                        mdbl_TaxPercent.ToString & ", " &
                        mdbl_TaxFlatFee.ToString & ", " &
                        mint_DefaultServicePeriodMonths.ToString & ")"
            ' The value returned by the insert becomes this object's ID, which later Update and
            ' Delete calls use to find the row.
            mint_AdCampaignItemID = cls_Data.ExecuteInsertCommand(str_SQL, Nothing, Nothing)

            cls_Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub UpdateAdCampaignItem()
        Try
            Dim cls_Data As New Belbenix.IG_Data("")
            Dim str_SQL As String

            ' Sets every column except the key from the current fields, so any field not loaded
            ' first will overwrite the stored value.
            str_SQL = "Update AdCampaignItem Set " &
            "AdCampaignID = " & mint_AdCampaignID.ToString & " , " &
            "ItemNum = " & mint_ItemNum.ToString & " , " &
            "Descr = " & mstr_Descr & " , " &
            "Quantity = " & mdbl_Quantity.ToString & " , " &
            "Rate = " & mdbl_Rate.ToString & " , " &
            "TaxPercent = " & mdbl_TaxPercent.ToString & " , " &
            "TaxFlatFee = " & mdbl_TaxFlatFee.ToString & ", " &
            "DefaultServicePeriodMonths = " & mint_DefaultServicePeriodMonths.ToString &
            " Where AdCampaignItemID = " & mint_AdCampaignItemID.ToString


            cls_Data.ExecuteUpdateCommand(str_SQL, Nothing, Nothing)

            cls_Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Public Sub DeleteAdCampaignItem()
        Try
            Dim cls_Data As New Belbenix.IG_Data("")
            Dim str_SQL As String

            ' Removes only the row whose key equals the current AdCampaignItemID; the field values
            ' here stay unchanged.
            str_SQL = "Delete From AdCampaignItem Where AdCampaignItemID = " & mint_AdCampaignItemID.ToString
            cls_Data.ExecuteDeleteCommand(str_SQL, Nothing, Nothing)
            cls_Data.Dispose()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

End Class
