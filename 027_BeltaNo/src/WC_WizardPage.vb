Imports System.Windows.Controls

''' <summary>
''' A page of a wizard. The wizard container calls SummaryFinishCommand on the last page when the
''' user finishes; a page that does work on finishing overrides it.
''' </summary>
Public Class WC_WizardPage
    Inherits WC_UserControl

    Public Overridable Sub SummaryFinishCommand()

    End Sub

End Class

''' <summary>
''' The control that hosts the pages of a wizard; pages bind to its DataContext (the wizard's view
''' model) through RelativeSource AncestorType.
''' </summary>
Public Class WC_Wizard
    Inherits ContentControl

End Class
