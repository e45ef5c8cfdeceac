''' <summary>
''' Builds a temp-folder data-document path and sets the thread culture to en-US when constructed.
''' </summary>
Public Class IG_MailMerge

#Region "Class Variables"
    Dim mstr_TempDataFilePath As String = System.IO.Path.GetTempPath + "EVRATOR_DataDoc.doc"

#End Region
    Sub New()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub

End Class
