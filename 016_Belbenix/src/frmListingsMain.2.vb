' Declares the listings form's load flag, website root folder path and two background workers,
' builds the designer controls on construction, and releases the designer component list when the
' form is disposed.
Imports WC_Shared
Imports Belbenix_Constants.ENUMs

Partial Public Class frmListingsMain
    Inherits WC_WindowsForm

    Private mbol_IntialLoadFinished As Boolean = False
    Private mstr_WebsiteRootFolder As String = ""
    ''' <summary>
    ''' WithEvents lets Handles clauses in this class attach to the worker's events.
    ''' </summary>
    Private WithEvents mobj_BackgroundWorker As New System.ComponentModel.BackgroundWorker
    Private WithEvents mobj_UrlBackGroundWorker As New System.ComponentModel.BackgroundWorker

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The component list is released only when disposing is True, that is, on an explicit
        ' Dispose call rather than from the finalizer.
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
