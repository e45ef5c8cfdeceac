' Part of a form deriving from WC_WindowsForm that holds a list of configuration settings.
Imports BelreNo
Imports WelviNo
Imports ElsaRo

Imports SyvaLio

Imports BelreNo.Communication.ConstantContact


Partial Public Class frmSettings
    Inherits WC_WindowsForm

    ''' <summary>
    ''' Starts as Nothing until assigned.
    ''' </summary>
    Private mobj_ConfigSettings As List(Of WC_ConfigSetting)

    Private components As System.ComponentModel.IContainer

End Class
