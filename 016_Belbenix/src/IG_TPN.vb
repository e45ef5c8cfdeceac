Option Strict On
Imports System.Diagnostics
Public Class IG_TPN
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
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
        components = New System.ComponentModel.Container()
    End Sub

#End Region


    Private mstr_ProcessingResult As String = ""
    Private mstr_TransactionID As String = ""
    Private mstr_AuthorizationCode As String = ""

    ReadOnly Property ProcessingResult() As String
        Get
            Return mstr_ProcessingResult
        End Get
    End Property
    ReadOnly Property TransactionID() As String
        Get
            Return mstr_TransactionID
        End Get
    End Property
    ReadOnly Property AuthorizationCode() As String
        Get
            Return mstr_AuthorizationCode
        End Get
    End Property
    Function ProcessTransaction(ByVal Vendor As String, ByVal TPNKey As String, ByVal CardNum As String, ByVal Expires As String, ByVal Price As String, ByVal OrderID As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal Country As String) As Boolean
        Dim success As Boolean = False
        Try

            'This code uses the OOP object from TPN to process the order

            'TPN's OOP Object
            Dim myProcess As New System.Diagnostics.Process

            Dim PipeClientStream As IO.StreamWriter
            Dim StreamFromPipeReader As IO.StreamReader
            Dim StreamErrorReader As IO.StreamReader


            Dim PathToProgram As String = ""

            PathToProgram = Application.StartupPath & "\msg2.exe"

            ' Tell the new process to start by launching the binary
            Dim InfoOfStartedProcess As New System.Diagnostics.ProcessStartInfo(PathToProgram)

            ' Tell the process to use the standard input and to give us back the output
            InfoOfStartedProcess.UseShellExecute = False
            InfoOfStartedProcess.RedirectStandardInput = True
            InfoOfStartedProcess.RedirectStandardOutput = True
            InfoOfStartedProcess.RedirectStandardError = True

            ' Tell the new process to not create an extra window for the program
            InfoOfStartedProcess.CreateNoWindow = True

            ' Tell the new process to use the various settings we have ^ above ^
            myProcess.StartInfo = InfoOfStartedProcess

            ' Run the process
            myProcess.Start()

            ' This allows us to put information into the standard input pipe
            PipeClientStream = myProcess.StandardInput

            ' This allows us to read from the output, which is the result
            StreamFromPipeReader = myProcess.StandardOutput
            StreamErrorReader = myProcess.StandardError

            ' Make sure that all information flows back and forth without getting hung up
            PipeClientStream.AutoFlush = True

            ' Read some prompts and send some responses
            'Ask the program for the address "lestat.processing.net"
            Dim ordernum As String = ""
            If InStr(OrderID, "_") > 0 Then
                ordernum = OrderID + Date.Now.ToString
            Else
                ordernum = OrderID + "_" + Date.Now.ToString
            End If
            PipeClientStream.WriteLine("lestat.processing.net")

            'Ask the program for the port number "80"
            PipeClientStream.WriteLine("80")

            'Next we need to return the correct seed for the correct order process (in this case the correct merchant account (vendor))
            PipeClientStream.WriteLine(TPNKey)
            PipeClientStream.WriteLine(Vendor)

            PipeClientStream.WriteLine("card=" + CardNum)
            PipeClientStream.WriteLine("expr=" + Expires)
            PipeClientStream.WriteLine("price=" + Price)
            PipeClientStream.WriteLine("orderid=" + ordernum)


            PipeClientStream.Close()

            ' Read the result back from that handy pipe
            mstr_ProcessingResult = StreamFromPipeReader.ReadToEnd()
            mstr_ProcessingResult += StreamErrorReader.ReadToEnd


            myProcess.Close()

            'You could send a "Y" with more information.
            If mstr_ProcessingResult.ToUpper.Trim.StartsWith("Y") Then
                If mstr_ProcessingResult.Trim.Length > 1 Then
                    Try
                        If mstr_ProcessingResult.Trim.Contains(" ") Then
                            mstr_TransactionID = Mid(mstr_ProcessingResult.Trim, 2, mstr_ProcessingResult.Trim.IndexOf(" ") - 1)
                        Else
                            mstr_TransactionID = Mid(mstr_ProcessingResult.Trim, 2, mstr_ProcessingResult.Trim.Length - 1)
                        End If

                        'Save this seed in a field in the datatable if you need to refer back to it later.

                        mstr_AuthorizationCode = mstr_TransactionID
                    Catch ex As Exception
                        'no seed returned.  Likely an error.
                    End Try
                End If
            End If


            success = True

        Catch ex As Exception
            mstr_ProcessingResult = ex.Message
        End Try
        Return success
    End Function

End Class
