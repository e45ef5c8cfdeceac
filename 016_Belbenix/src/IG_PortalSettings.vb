Imports System.Data.SqlClient
Public Class IG_PortalSettings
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

        'Add any initialization after the InitializeComponent() call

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

#End Region

#Region " Local Variables "
#End Region

    Friend WithEvents SqlCommand1 As System.Data.SqlClient.SqlCommand
    Friend WithEvents SqlConnection1 As System.Data.SqlClient.SqlConnection

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")

        Dim resources As New System.Configuration.AppSettingsReader
        Me.SqlCommand1 = New System.Data.SqlClient.SqlCommand
        Me.SqlConnection1 = New System.Data.SqlClient.SqlConnection
        '
        ' SqlCommand1
        '
        Me.SqlCommand1.Connection = SqlConnection1
        '
        'SqlConnection1
        '

        Me.SqlConnection1.ConnectionString = BelreNo.WC_ApplicationManager.ApplicationInstance.ConnectionString

    End Sub

#Region " Methods "
    ''' <summary>
    ''' Parameter order differs from WriteCSSFile, where sH1Font comes before sH1ForeColor, so the
    ''' call below reorders them; keep both lists in step when adding a setting.
    ''' </summary>
    Public Function UpdateSettingsTable(ByVal sBackColor As String, ByVal sForeColor As String, ByVal sFont As String, _
    sH1ForeColor As String, ByVal sH1Font As String, ByVal sH1BackColor As String, ByVal sBorderColor As String, ByVal sTableBackColor As String, ByVal sWelcomeMessage As String) As String
        Try
            ' Quoting with doubled inner quotes is for the SQL text only; WriteCSSFile receives
            ' the unquoted originals.
            Dim BackColor As String = "'" & Replace(sBackColor, "'", "''") & "'"
            Dim ForeColor As String = "'" & Replace(sForeColor, "'", "''") & "'"
            Dim Font As String = "'" & Replace(sFont, "'", "''") & "'"
            Dim H1FontStyle As String = "'" & Replace(sH1Font, "'", "''") & "'"
            Dim H1ForeColor As String = "'" & Replace(sH1ForeColor, "'", "''") & "'"
            Dim H1BackColor As String = "'" & Replace(sH1BackColor, "'", "''") & "'"
            Dim BorderColor As String = "'" & Replace(sBorderColor, "'", "''") & "'"
            Dim TableBackColor As String = "'" & Replace(sTableBackColor, "'", "''") & "'"

            Dim sUpdatedBy As String = "'" & Replace(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username, "'", "''") & "'"
            ' ToShortDateString follows the en-US culture set in InitializeComponent, giving a
            ' month/day/year string used for both DateCreated and DateChanged.
            Dim sDate As String = "'" & Date.Now.ToShortDateString & "'"
            Dim sWelcomeMsg As String = "'" & Replace(sWelcomeMessage, "'", "''") & "'"


            WriteCSSFile(sBackColor, sForeColor, sFont, sH1Font, sH1ForeColor, sH1BackColor, sBorderColor, sTableBackColor)
            ' The DELETE has no WHERE, so the table is emptied first and holds only the latest
            ' settings row after each save.
            Dim sSQL As String = "DELETE FROM BizLInkPreferences INSERT INTO BizLinkPreferences(Font, BackColor, ForeColor, H1ForeColor, H1Font, H1BackColor, BorderColor," & _
                " TableBackColor, UpdatedBy, WelcomeMessage, DateCreated, DateChanged)Values(" & _
                Font & ", " & BackColor & ", " & ForeColor & ", " & H1ForeColor & ", " & H1FontStyle & ", " & H1BackColor & ", " & BorderColor & ", " & _
                TableBackColor & ", " & sUpdatedBy & ", " & sWelcomeMsg & ", " & sDate & ", " & sDate & ")"

            SqlCommand1.CommandText = sSQL
            SqlConnection1.Open()
            SqlCommand1.ExecuteNonQuery()
            SqlConnection1.Close()

            ' WebRoot is filled by GetConfigData, and the uploaded path must stay the same
            ' startup-folder path that WriteCSSFile writes.
            Dim objCfg As New IG_Configuration
            objCfg.GetConfigData()

            Dim objClient As New Net.WebClient
            MessageBox.Show(objCfg.WebRoot & "/CALLANIX/BizLink/css/blMaster.css")
            ' If the upload throws, the database row is already saved and the failure message is
            ' returned instead of the success text.
            objClient.UploadFile(objCfg.WebRoot, "POST", Application.StartupPath & "\blMaster.css")
            Return "Portal Settings Saved"
        Catch ex As Exception
            Return ex.Message
        End Try

    End Function
    Public Sub WriteCSSFile(ByVal sBackColor As String, ByVal sForeColor As String, ByVal sFont As String, _
   sH1Font As String, ByVal sH1ForeColor As String, ByVal sH1BackColor As String, ByVal sBorderColor As String, ByVal sTableBackColor As String)
        Try
            ' Values are quoted without doubling inner quotes, since they go into CSS rather than
            ' SQL; a color #003366 appears in the file as '#003366'.
            Dim BackColor As String = "'" & sBackColor & "'"
            Dim ForeColor As String = "'" & sForeColor & "'"
            Dim Font As String = "'" & sFont & "'"
            Dim H1Font As String = "'" & sH1Font & "'"
            Dim H1ForeColor As String = "'" & sH1ForeColor & "'"
            Dim H1BackColor As String = "'" & sH1BackColor & "'"
            Dim BorderColor As String = "'" & sBorderColor & "'"
            Dim TableBackColor As String = "'" & sTableBackColor & "'"
            Dim sUpdatedBy As String = "'" & Replace(BelreNo.WC_ApplicationManager.ApplicationInstance.WC_Username, "'", "''") & "'"
            Dim sDate As String = "'" & Date.Now.ToShortDateString & "'"

            ' The chosen font leads a fixed fallback list, e.g. Tahoma becomes Tahoma, Verdana,
            ' Arial, Helvetica.
            Dim sAllFonts As String = sFont & ", Verdana, Arial, Helvetica"
            Dim sAllH1Fonts As String = sH1Font & ", Verdana, Arial, Helvetica"
            Dim sFileName As String = Application.StartupPath.ToString & "\blMaster.css"

            ' create text to send to file
            Dim tw As IO.TextWriter = IO.File.CreateText(sFileName)
            ' File.CreateText overwrites any existing blMaster.css, so each save rewrites the
            ' whole stylesheet.
            tw.WriteLine("Body {font-family: " & sAllFonts & "; Color: " & ForeColor & "; background-color: " & BackColor & "; " & _
            " margin-top: 0px; margin-right: 0px; margin-bottom: 0px; margin-left: 0px; font-size: x-small}")
            tw.WriteLine("H1 {font-family: " & sAllH1Fonts & "; Color: " & H1ForeColor & "; background-color: " & H1BackColor & _
             "; border: " & BorderColor & "; border-style: solid; border-width: 2px; font-size: x-small}")
            tw.WriteLine(".HeaderStyle1 {font-family: " & sAllH1Fonts & "; Color: " & H1ForeColor & "; background-color: " & H1BackColor & _
    "; border: " & BorderColor & "; border-style: solid; border-width: 2px; font-size: x-small}")
            tw.WriteLine("a:hover {  color: #CC3300; font-style: oblique}")
            tw.WriteLine(".TableStyle1 {BACKGROUND-COLOR: " & TableBackColor & "; border: " & BorderColor & "; border-style: solid; border-width: 2px; font-size: x-small }")
            tw.WriteLine(".FontStyle1 {font-family: " & sAllFonts & ";font-size: x-small}")
            ' This rule spans two WriteLine calls; its closing brace comes at the end of the next
            ' line.
            tw.WriteLine(".NavUpperRight { color: #FFFFFF; background-color: #000099; border: #000000; border-style: inset; border-top-width: thin;")
            tw.WriteLine("border-right-width: thin; border-bottom-width: thin; border-left-width: thin; font-size: xx-small; font-weight: bold; text-decoration: none }")
            tw.Close()
        Catch ex As Exception
            ' The caller, UpdateSettingsTable, catches this and turns it into its returned
            ' message.
            Throw ex
        End Try
    End Sub
#End Region
End Class
