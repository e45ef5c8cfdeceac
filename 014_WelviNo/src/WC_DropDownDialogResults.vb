''' <summary>
''' Class used to correctly pass back the desired values from the Dropdown Dialog to the caller
''' </summary>
Public Class WC_DropDownDialogResults
    Public Property DialogResult As String
    Public Property FreeInputValue As String
    ''' <summary>
    ''' Typed as Object, so callers cast it to the expected type.
    ''' </summary>
    Public Property SelectedValue As Object
End Class
