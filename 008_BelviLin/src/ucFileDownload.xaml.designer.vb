Partial Public Class ucFileDownload
    Inherits System.Windows.Controls.UserControl

    Friend WithEvents tbTitle As System.Windows.Controls.TextBlock

    Friend WithEvents tbInfoText As System.Windows.Controls.TextBlock

    Friend WithEvents wbWebBrowser As System.Windows.Controls.WebBrowser

    Friend WithEvents btnUpdateNow As System.Windows.Controls.Button

    Friend WithEvents prgProgress As System.Windows.Controls.ProgressBar

    Friend WithEvents lnkDelayUpdate As System.Windows.Controls.Button
End Class
