' The parts of frmSettings's InitializeComponent that no file holds. Every field of the form is created in the parts
' that stand (frm*.Designer.vb); the settings these parts made (layout, captions, SQL text) are not in the repository.
Partial Class frmSettings

    Private Sub InitializeComponentPart2()
        '
        'SqlSelectCommand1
        '
        Me.SqlSelectCommand1.CommandText = "SELECT * FROM Settings"
        Me.SqlSelectCommand1.Connection = Me.SqlConnection1
    End Sub


End Class
