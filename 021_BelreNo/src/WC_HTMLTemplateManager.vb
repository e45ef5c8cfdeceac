Imports WelviNo

''' <summary>
''' The HTML templates (HTMLTemplates table) that users pick for e-mails and letters: the shared
''' ones (Usernum 0) and each user's own.
''' </summary>
Public Class WC_HTMLTemplateManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' The templates the logged-on user may use (shared ones and the user's own), by title, as the
    ''' e-mail screens list them.
    ''' </summary>
    Public Function GetHTMLTemplatesList() As List(Of WC_HTMLTemplate)
        Dim strSQL As String = "SELECT ID, HTMLTemplateTypeID, HTML, Title, Usernum FROM HTMLTemplates WHERE Usernum = 0 OR Usernum = @UserNum ORDER BY Title ASC"
        Return WC_ManagerDataAccess.GetList(Of WC_HTMLTemplate)(Me, strSQL, {WC_ManagerDataAccess.P("@UserNum", WC_ApplicationManager.ApplicationInstance.WC_UserNum)})
    End Function

End Class
