''' <summary>
''' A WC_CheckBox with no members, told apart by its type alone.
''' </summary>
Public Class WC_GridViewSelectItemCheckBox
    Inherits WC_CheckBox
End Class
