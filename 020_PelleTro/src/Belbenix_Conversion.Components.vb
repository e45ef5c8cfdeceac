' Written for the build: Belbenix_Conversion's designer body (InitializeComponent) is not in the first
' commit. It creates what the class's methods use: the connection that the Populate methods open and
' bulk-copy over, the command they run deletes with on it, and the referral-summary adapter whose
' RowUpdated handler the class joins. The other designer fields stay unset, as nothing reads them.
Partial Public Class Belbenix_Conversion

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlCommand1.Connection = Me.SqlConnection1
        Me.daReferralSummary = New System.Data.SqlClient.SqlDataAdapter()
    End Sub

End Class
