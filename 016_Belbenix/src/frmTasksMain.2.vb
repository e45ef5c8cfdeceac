' Builds the form's controls at construction and, when disposing, releases the designer component
' container before the base form's own cleanup.
Partial Public Class frmTasksMain
    Inherits WC_WindowsForm

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' A container that is Nothing is skipped, so disposal does not fail on it.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'CODE TO TURN OFF THE DELETE AND NEW RECORD BUTTONS
    Dim mbol_UserHasReadOnlyAccess As Boolean = False
    Dim mbol_IntialLoad As Boolean = False
    Dim mstr_WebsiteRootFolder As String = ""
    Dim mary_TaskIDs As New ArrayList

#End Region

End Class
