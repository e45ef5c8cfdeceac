' Declares private form state for SMTP mail: a client, an attachment list and a text box
' reference.
Imports System.String
Imports System.Exception
Imports System.net.mail
Partial Public Class frmMailer
    Inherits WC_WindowsForm

#Region " Windows Form Designer generated code "

    'Required by the Windows Form Designer

#End Region

#Region "Private Variables"
    Private mobj_SMTPCLient As SmtpClient
    ''' <summary>
    ''' An untyped ArrayList, so items come back as Object and need casting.
    ''' </summary>
    Private mary_AttachmentArrayList As ArrayList
    Private mobj_SpecialFieldTextBox As System.Windows.Forms.TextBox

#End Region

End Class
