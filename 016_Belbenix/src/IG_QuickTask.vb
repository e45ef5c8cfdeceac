' Offers a fixed menu of shortcut tasks and runs the one chosen. GetAllQuickTasks supplies the
' display names, and ExecuteQuickTask dispatches on those exact strings. It either opens a form as
' a maximized MDI child alongside the calling form or sends a report to the report viewer.
Imports System.Globalization
Imports System.Threading

Public Class IG_QuickTask
    Inherits System.ComponentModel.Component

    'COMPONENT
    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required For Windows.Forms Class Composition Designer Support
        Container.Add(Me)

    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.
    'Do not modify it using the code editor.
    Friend WithEvents SqlCommand1 As SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As SqlClient.SqlConnection
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        'Ensure application runs in english US culture
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")

        Dim AppSettings As New System.Configuration.AppSettingsReader()
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand()
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection()
        '
        'SqlCommand1
        '
        Me.SqlCommand1.Connection = Me.SqlConnection1
        '
        'SqlConnection1
        '
        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString

    End Sub

    ''' <summary>
    ''' The order here is the display order, and each string must match a Case label in
    ''' ExecuteQuickTask exactly, because an unmatched name does nothing.
    ''' </summary>
    Public Function GetAllQuickTasks() As ArrayList


        Dim QuickTasks As New ArrayList

        QuickTasks.Add("Create a New Event")
        QuickTasks.Add("Create Dues Invoices")
        QuickTasks.Add("Send Mass E-Mail")
        QuickTasks.Add("View Invoices")
        QuickTasks.Add("View Dues vs. Non Dues Revenue")
        Return QuickTasks
    End Function
    ''' <summary>
    ''' New forms share the executing form's MDI parent and are maximized, which makes them the
    ''' visible, maximized child that IG_QuickReports treats as active.
    ''' </summary>
    Public Sub ExecuteQuickTask(ByVal sQuickTaskName As String, ByVal ExecutingForm As System.Windows.Forms.Form)
        Select Case sQuickTaskName
            Case "Create a New Event"
                Dim frmNewEvent As New frmEventsInsert
                With frmNewEvent
                    .MdiParent = ExecutingForm.MdiParent
                    .Focus()
                    .WindowState = FormWindowState.Maximized
                    .ShowInSelvaTix()
                End With
            Case "Create Dues Invoices"


                Dim frmInvoices As New frmInvoicesAutoGenerate
                With frmInvoices
                    .MdiParent = ExecutingForm.MdiParent
                    .Focus()
                    .WindowState = FormWindowState.Maximized
                    .ShowInSelvaTix()
                End With

            Case "Send Mass E-Mail"
                Dim frmMass As New frmMailer
                With frmMass
                    .MdiParent = ExecutingForm.MdiParent
                    .WindowState = FormWindowState.Maximized
                    .ShowInSelvaTix()
                End With

            Case "View Invoices"
                Dim IG_SettingsObject As New IG_Settings
                ' The invoice report path and its parameters come from IG_Settings rather than
                ' from a fixed file.
                WC_WindowsFormApplication.GetWPFCommandObject.Report_ViewReport(IG_SettingsObject.GetDefaultInvoiceReportPathWithParams)

            Case "View Dues vs. Non Dues Revenue"
                ' This report is passed as a fixed relative path with no parameters.
                Dim ReportPath As String = "\Reports\Revenue_DuesVsNonDues.rpt"

                WC_WindowsFormApplication.GetWPFCommandObject.Report_ViewReport(ReportPath)
        End Select
    End Sub

End Class
