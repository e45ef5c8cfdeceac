''' <summary>
''' Shows a price list for one profile: on load it applies form defaults, fills the dataset with
''' active revenue items ordered by name, then replaces each row's price and renewal price with
''' values looked up for the current profile. The title label is set from the profile's name. Any
''' failure while loading prices is recorded through IG_Error and shown to the user, and the
''' connection is closed afterwards.
''' </summary>
Public Class frmPriceList

#Region "Property Variables"
    Private mint_ProfileID As Int32 = 0
#End Region

#Region "Properties"
    ''' <summary>
    ''' Must be assigned before the form is shown, because Load reads it for both the title and
    ''' every price lookup; left unset it stays 0.
    ''' </summary>
    Public Property ProfileID() As Int32
        Get
            Return mint_ProfileID
        End Get
        Set(ByVal value As Int32)
            mint_ProfileID = value
        End Set
    End Property
#End Region

#Region "Event Handlers"
    Private Sub frmPriceList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call GetSetUp()
    End Sub
#End Region

#Region "Data Manipulation"
    Private Sub GetSetUp()
        Dim ofs As FormSetUp

        ofs = New FormSetUp
        ofs.ApplyDefaults(Me)

        Call GetPrices()

        Dim oip As New IG_Profile

        lblTitle.Text = "Price List For:  " & oip.GetProfileName(mint_ProfileID)

        oip = Nothing
    End Sub

    Private Sub GetPrices()

        Dim oiso As IG_SalesOpportunity
        Dim dr As DataRow

        Try
            ' Price and RenewalPrice come back as 0 only so the table has those columns; the loop
            ' below overwrites them row by row.
            daPrices.SelectCommand.CommandText = "Select ItemNum, ItemName as Product, 0 as Price, 0 as RenewalPrice From RevenueItems " & _
                                                  " Where Inactive = 0 Order By ItemName"

            daPrices.Fill(dsPrices.Tables(0))

            oiso = New IG_SalesOpportunity

            For Each dr In dsPrices.Tables(0).Rows
                ' Two lookups per item, so an item list of 40 rows makes 80 calls.
                dr("Price") = oiso.GetProposalPrice(mint_ProfileID, CInt(dr("ItemNum")))
                dr("RenewalPrice") = oiso.GetProposalRenewalPrice(mint_ProfileID, CInt(dr("ItemNum")))
            Next
        Catch oExcept As Exception
            ' Rows filled before the failure stay in the grid.
            Dim oie As New IG_Error

            oie.ErrorDate = System.DateTime.Now.ToString
            oie.UserName = BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username
            oie.DBName = BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog
            oie.StackTrace = oExcept.StackTrace
            oie.ErrorMessage = oExcept.Message
            If Not oExcept.InnerException Is Nothing Then oie.InnerException = oExcept.InnerException.ToString
            oie.FormName = Me.Name
            oie.RecordError()

            MessageBox.Show(oExcept.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The connection is closed only when it is still open, so nothing is closed twice.
            If SqlConnection1.State = ConnectionState.Open Then
                SqlConnection1.Close()
            End If
        End Try
    End Sub
#End Region

#Region "Button Click Event Handlers"

    Private Sub cmdClose_Click(sender As Object, e As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

#End Region
 
End Class
