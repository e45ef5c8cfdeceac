Imports WelviNo

''' <summary>
''' Reads news articles (NewsArticles table).
''' </summary>
Public Class WC_NewsManager
    Inherits WC_DataManagerBase

    ''' <summary>
    ''' The article; Nothing when there is none with that ID.
    ''' </summary>
    Public Function GetNewsArticle(ByVal ArticleID As Integer) As WC_News
        Return WC_ManagerDataAccess.GetList(Of WC_News)(Me, "SELECT * FROM NewsArticles WHERE ArticleID = @ArticleID", {WC_ManagerDataAccess.P("@ArticleID", ArticleID)}).FirstOrDefault
    End Function

End Class
