' A base form that decides once per process, from a startup file, whether forms use a fixed
' Verdana font. It also records the current session ID and sends unmodified function keys to
' commands on the hosting WPF main window. The first form constructed reads the file and caches
' the result in shared fields that every later form reuses.
Imports System.Windows.Forms
Imports System.Drawing
Imports System.IO

Public Class WC_WindowsForm
    Inherits Form

    ''' <summary>
    ''' Set once the first constructor has checked for the file, so the file is read only once even
    ''' when it is missing or says something other than true.
    ''' </summary>
    Public Shared AutoScaleConfigSet As Boolean = False
    Public Shared AutoScale As Boolean = False
    Public Shared AutoScaleFont As Font = Nothing
    Public Shared AutoScaleFontBold As Font = Nothing

    Public Sub New()
        MyBase.New()

        If Not AutoScaleConfigSet Then
            Dim strAutScaleCOnfigPath As String = Application.StartupPath & "\WC_AutoScaleDimensions.txt"

            If IO.File.Exists(strAutScaleCOnfigPath) Then
                Dim strValue As String = My.Computer.FileSystem.ReadAllText(strAutScaleCOnfigPath)
                ' The file must contain the word true, in any letter case and with optional
                ' surrounding whitespace. Any other content leaves AutoScale off.
                If strValue.ToLower.Trim = "true" Then
                    AutoScale = True
                    ' The size is 12 pixels expressed in points for the screen's DPI. For example,
                    ' 864 / 96 = 9 points at 96 DPI and 864 / 144 = 6 points at 144 DPI.
                    AutoScaleFont = New Font("Verdana", (12 * 72) / CreateGraphics().DpiX, Me.Font.Style, Me.Font.Unit, Me.Font.GdiCharSet, Me.Font.GdiVerticalFont)
                    AutoScaleFontBold = New Font("Verdana", (12 * 72) / CreateGraphics().DpiX, FontStyle.Bold, Me.Font.Unit, Me.Font.GdiCharSet, Me.Font.GdiVerticalFont)
                End If
            End If

            AutoScaleConfigSet = True
        End If

        If AutoScale Then
            Me.Font = AutoScaleFont
            Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Else
            ' Both branches turn automatic scaling off. When AutoScale is on, the fixed font is
            ' applied instead.
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        End If

        ' In the designer, GetCurrentWC_SessionID returns 0 without touching the main window.
        sint_WC_SessionID = WC_WindowsFormApplication.GetCurrentWC_SessionID

        ' Handle global key events in the form to allow global shortcut keys.
        AddHandler Me.KeyUp, AddressOf GlobalKeyUpShortCutKeyEventHandler

    End Sub


    ''' <summary>
    ''' Detaches the form from any MDI parent and passes it to the main window's AddTab. That call
    ''' is late-bound on Object, so a main window without AddTab raises MissingMemberException.
    ''' </summary>
    Public Sub ShowInSelvaTix()
        Me.MdiParent = Nothing
        Dim objWPF_MainWindow As Object = System.Windows.Application.Current.MainWindow
        objWPF_MainWindow.AddTab(Me)
    End Sub


    ''' <summary>
    ''' Only F1 to F7, F9 and F10 with no modifier keys run a command. e.Handled is set on every
    ''' key-up, including keys that ran nothing.
    ''' </summary>
    Public Shared Sub GlobalKeyUpShortCutKeyEventHandler(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        Dim objWPF_Commands As Object = WC_WindowsFormApplication.GetWPFCommandObject

        If e.Modifiers = System.Windows.Forms.Keys.None Then
            Select Case e.KeyCode
                Case System.Windows.Forms.Keys.F1
                    objWPF_Commands.Help_ViewSyvaTixHelp()
                Case System.Windows.Forms.Keys.F2
                    objWPF_Commands.Profile_FindProfiles()
                Case System.Windows.Forms.Keys.F3
                    objWPF_Commands.Contact_FindContacts()
                Case System.Windows.Forms.Keys.F4
                    objWPF_Commands.Task_FindTask()
                Case System.Windows.Forms.Keys.F5
                    objWPF_Commands.Event_FindEvents()
                Case System.Windows.Forms.Keys.F6
                    objWPF_Commands.Invoice_FindInvoices()
                Case System.Windows.Forms.Keys.F7
                    objWPF_Commands.Report_ViewCustomReport()
                Case System.Windows.Forms.Keys.F9
                    objWPF_Commands.AssociationInfo_ViewAssociationInfo()
                Case System.Windows.Forms.Keys.F10
                    objWPF_Commands.Dashboard_ViewDashboard()
            End Select
        End If

        e.Handled = True
    End Sub

End Class
