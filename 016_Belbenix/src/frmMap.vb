' Shows a map for one postal address that the caller sets through the address properties before
' the form loads. On load the form applies default setup, then points the embedded browser at a
' Google Maps query built from the address parts. If address, city or state is empty, it shows a
' message instead. The zoom links scale a zoom factor and fetch a map image into the picture box
' through IG_MapPoint, reading the same address fields. Print and save act on the page in the
' browser.
Option Explicit On

Imports BelreNo

Public Class frmMap
    Inherits WC_WindowsForm
#Region " Local ControlArrays "
#End Region

#Region " Local Constants "
#End Region

#Region " Local Variables "

    ''' <summary>
    ''' The address parts start empty, so any of address, city or state left unset fails the check
    ''' in GetGoogleMap.
    ''' </summary>
    Private mstr_Address As String = ""
    Private mstr_City As String = ""
    Private mstr_State As String = ""
    Private mstr_Zip As String = ""
    Private mstr_Country As String = ""
    ''' <summary>
    ''' The zoom links scale this factor. For example, two zoom-in clicks take it from 1 to 0.5 to
    ''' 0.25.
    ''' </summary>
    Private mdbl_Zoom As Double = 1
    Private mbol_MultiPointMap As Boolean = False
#End Region

#Region " Public Methods and Properties "

    Public Property MultiPointMap() As Boolean
        Get
            Return mbol_MultiPointMap
        End Get
        Set(ByVal value As Boolean)
            mbol_MultiPointMap = value
        End Set
    End Property

    Public Property Address() As String
        Get
            Return mstr_Address
        End Get
        Set(ByVal Value As String)
            mstr_Address = Value
        End Set
    End Property

    Public Property City() As String
        Get
            Return mstr_City
        End Get
        Set(ByVal Value As String)
            mstr_City = Value
        End Set
    End Property

    Public Property State() As String
        Get
            Return mstr_State
        End Get
        Set(ByVal Value As String)
            mstr_State = Value
        End Set
    End Property

    Public Property Zip() As String
        Get
            Return mstr_Zip
        End Get
        Set(ByVal Value As String)
            mstr_Zip = Value
        End Set
    End Property

    Public Property Country() As String
        Get
            Return mstr_Country
        End Get
        Set(ByVal Value As String)
            mstr_Country = Value
        End Set
    End Property

    Public Property Zoom() As Double
        Get
            Return mdbl_Zoom
        End Get
        Set(ByVal Value As Double)
            mdbl_Zoom = Value
        End Set
    End Property
#End Region

#Region " Private Methods and Properties "

    Private Sub frmMap_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GetSetUp()
    End Sub

    Private Sub frmMap_Close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Runs after the form has closed and releases the form's resources.
        MyBase.Dispose()
    End Sub

    Private Sub GetSetUp()

        Dim lobj_setup As FormSetUp = New FormSetUp()
        ' Defaults are applied before the map request, so any message set by GetGoogleMap is
        ' written after the setup.
        lobj_setup.ApplyDefaults(Me)
        GetGoogleMap()
        Return

    End Sub

    Private Sub cmdPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPrint.Click

        'Print the page shown in the browser
        Try
            WebBrowser1.Print()

        Catch ex As Exception
            ' A print failure is recorded with the date, user, database, stack trace, message,
            ' inner exception and form name before the user is told.
            Dim lobj_Err As IG_Error = New IG_Error()

            lobj_Err.ErrorDate = Date.Now.ToString
            lobj_Err.UserName = WC_ApplicationManager.ApplicationInstance.WC_Username
            lobj_Err.DBName = WC_ApplicationManager.ApplicationInstance.InitialCatalog
            lobj_Err.StackTrace = ex.StackTrace
            lobj_Err.ErrorMessage = ex.Message
            ' The inner exception is copied only when one exists, since calling ToString on
            ' Nothing would throw inside the handler.
            If Not ex.InnerException Is Nothing Then lobj_Err.InnerException = ex.InnerException.ToString()
            lobj_Err.FormName = Me.Name
            lobj_Err.RecordError()

            MessageBox.Show(ex.Message, "Print Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try
    End Sub

    Private Sub pd_PrintPage(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintPageEventArgs)
        '-- Landscape
        ev.Graphics.DrawImage(PictureBox1.Image, ev.Graphics.VisibleClipBounds)
        ev.HasMorePages = False
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        'Call the WebBrowser control's easy dialog function here!
        Try
            WebBrowser1.ShowSaveAsDialog()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub lnkZoomIN_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkZoomIN.LinkClicked
        ' Each click halves the factor. The floor of 0.01 keeps it from shrinking toward zero:
        ' from 0.015 it would become 0.0075, so it is raised to 0.01.
        mdbl_Zoom *= 0.5
        If mdbl_Zoom < 0.01 Then mdbl_Zoom = 0.01
        GetMap()
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkZoomOut.LinkClicked
        ' Each click multiplies the factor by 1.5, so 0.5 becomes 0.75 before the map is fetched
        ' again.
        mdbl_Zoom *= 1.5
        If mdbl_Zoom < 0.01 Then mdbl_Zoom = 0.01
        GetMap()
    End Sub

    Public Sub GetMap()
        Try
            '-- Get a map with the new Zoom

            Dim lobj_IG_MapPoint As IG_MapPoint = New IG_MapPoint()
            ' A new IG_MapPoint is built on every call, so only the current field values are
            ' searched.
            lobj_IG_MapPoint.AddSearchAddress(mstr_Address, mstr_City, mstr_State, mstr_Zip, mstr_Country)
            PictureBox1.Image = lobj_IG_MapPoint.GetAddressMap(mdbl_Zoom)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub GetGoogleMap()
        Try
            ' Only address, city and state are required. Zip and country are still joined in when
            ' empty, which leaves adjacent commas in the query.
            If Address <> "" And City <> "" And State <> "" Then
                Dim qaddress As String = String.Empty
                ' Encoding turns spaces into "+" and escapes the commas, so the whole address
                ' travels as the single q parameter.
                qaddress = System.Web.HttpUtility.UrlEncode(mstr_Address & "," & mstr_City & "," & mstr_State & "," & mstr_Zip & "," & mstr_Country)
                Dim url As String = "http://maps.google.com/maps?f=q&hl=en&q=" & qaddress & "&ie=UTF8"
                WebBrowser1.Navigate(url)
            Else
                ' The browser is not navigated in this case, so only this message tells the user
                ' why no map appears.
                lblMessage.Text = "There is not enough information to map this location."
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region

End Class
