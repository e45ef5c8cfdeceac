' Adds a "Custom Functions" submenu with a "Custom Payment Import" item to the host menu, but only
' when the application's initial catalog, upper-cased, is CWTDB or RALVOZASCCOC.
' AddCustomApplicationsToMenu checks the catalog. AddCustomMenuItems finds the Admin menu and
' attaches the submenu. GetNorlaVelCustomFunctions adds the item and wires its Click handler, and
' the handler opens a maximized frmCustomRalvoZa. The MDI parent form is stored in mobj_MDIParent
' while the menu is built and read later at click time, so the menu must be built through this
' instance before any click.
Imports System.ComponentModel
Public Class IG_CustomApplications
    Inherits System.ComponentModel.Component

#Region " Component Designer generated code "

    Public Sub New(ByVal Container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
    End Sub 

#End Region
    ''' <summary>
    ''' Set by AddCustomMenuItems from the open form named "frmMain". FenvoVanCustomPaymentImportSub
    ''' uses it as the MDI parent of the form it opens.
    ''' </summary>
    Private mobj_MDIParent As Form
    Public Sub AddCustomApplicationsToMenu(ByVal MainMenuObject As MenuStrip)
        Try
            ' Upper-cases without trimming, so a catalog of "cwtdb" passes. A catalog with
            ' trailing spaces is treated as any other catalog here, even though AddCustomMenuItems
            ' trims.
            Select Case BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog.ToUpper
                Case "CWTDB", "RALVOZASCCOC"
                    Me.AddCustomMenuItems(MainMenuObject)

                Case Else
                    'Nothing for any other connection string applications
            End Select
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub AddCustomMenuItems(ByVal MainMenuObject As MenuStrip)

        Dim mobj_ToolStripBase As ToolStripMenuItem
        Dim MainMenuItem As ToolStripItem
        Try
            'Find Main Menu 
            Me.mobj_MDIParent = WC_WindowsFormApplication.ApplicationInstance.OpenForms("frmMain")
            ' Created before the search, so it exists even when no Admin item is found. In that
            ' case it is filled but never attached to the strip, and no custom entries appear.
            mobj_ToolStripBase = New ToolStripMenuItem
            For Each MainMenuItem In MainMenuObject.Items
                If TypeOf (MainMenuItem) Is ToolStripMenuItem Then

                    ' Matches only a top-level item whose text is "&Admin" in any letter case,
                    ' mnemonic ampersand included; the first match wins.
                    If CType(MainMenuItem, ToolStripMenuItem).Text.ToUpper = "&ADMIN" Then
                        mobj_ToolStripBase.Text = "Custom Functions"

                        CType(MainMenuItem, ToolStripMenuItem).DropDownItems.Add(mobj_ToolStripBase)
                        Exit For
                    End If

                End If
            Next
            'Add the Custom Functions according the connection string
            Select Case BelreNo.WC_ApplicationManager.ApplicationInstance.InitialCatalog.ToUpper.Trim
                Case "CWTDB", "RALVOZASCCOC"
                    Me.GetNorlaVelCustomFunctions(mobj_ToolStripBase)
                Case Else

            End Select

        Catch ex As Exception
            Throw ex
        End Try


    End Sub

    Private Sub GetNorlaVelCustomFunctions(ByVal MenuItemToAddUnder As ToolStripMenuItem)
        Try
            Dim mobj_ToolStripPayment As New ToolStripMenuItem
            mobj_ToolStripPayment.Text = "Custom Payment Import"
            ' The handler belongs to this component instance and reads its mobj_MDIParent when the
            ' item is clicked.
            AddHandler mobj_ToolStripPayment.Click, AddressOf FenvoVanCustomPaymentImportSub
            MenuItemToAddUnder.DropDownItems.Add(mobj_ToolStripPayment)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub FenvoVanCustomPaymentImportSub(ByVal sender As Object, ByVal e As System.EventArgs)
        Try

            Dim mfrm_COCMembers As New Belbenix.frmCustomRalvoZa
            mfrm_COCMembers.WindowState = FormWindowState.Maximized
            mfrm_COCMembers.MdiParent = Me.mobj_MDIParent

            mfrm_COCMembers.ShowInSelvaTix()

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
End Class
