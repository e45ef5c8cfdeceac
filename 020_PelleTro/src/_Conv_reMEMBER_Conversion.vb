Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.ComponentModel
Imports WL = WelviNo.dsProfile
Imports WL_Address = WelviNo.dsProfileAddress
Imports WL_Relations = WelviNo.dsProfileRelations
''' <summary>
''' Designer-only component with no conversion members. Being Friend, it is visible only inside this
''' assembly.
''' </summary>
Friend Class _Conv_reMEMBER_Conversion
    Inherits Component

#Region " Component Designer generated code "

    ''' <summary>
    ''' Adding itself to the container makes it disposed along with the container.
    ''' </summary>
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
        components = New System.ComponentModel.Container
    End Sub

#End Region

End Class
