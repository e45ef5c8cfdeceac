Imports System.Globalization

''' <summary>
''' The opposite of a Boolean, both ways (ucAtlasLiteReports' "BooleanOpposite").
''' </summary>
Public Class WC_Converter_BooleanOpposite
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        Return Not CBool(value)
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Return Not CBool(value)
    End Function

End Class

''' <summary>
''' Visible when the bound value holds something (not Nothing, not DBNull, not empty text, not 0),
''' else collapsed (the application resource "Converter_IsNotNullToVisibility").
''' </summary>
Public Class WC_Converter_IsNotNullToVisibility
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        If value Is Nothing OrElse IsDBNull(value) Then Return Visibility.Collapsed
        If TypeOf value Is String AndAlso String.IsNullOrWhiteSpace(CStr(value)) Then Return Visibility.Collapsed
        If TypeOf value Is Integer AndAlso CInt(value) = 0 Then Return Visibility.Collapsed
        Return Visibility.Visible
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Throw New NotSupportedException()
    End Function

End Class

''' <summary>
''' The drop-down dialog's combo box height, taken from the dialog's own height
''' (ucDialog_DropDownMessage, the application resource "cnvParentHeight_ComboBoxHeight"): a tenth
''' of it, kept between one and one and a half standard combo box lines, so the box grows a little
''' with a resized dialog without pushing the buttons out. Auto (NaN) while the dialog has no height yet.
''' </summary>
Public Class WC_Converter_ParentHeightToComboBoxHeight
    Implements IValueConverter

    Public Const MinComboBoxHeight As Double = 22
    Public Const MaxComboBoxHeight As Double = 33

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        If value Is Nothing OrElse Not IsNumeric(value) Then Return Double.NaN
        Dim ldbl_ParentHeight As Double = CDbl(value)
        If Double.IsNaN(ldbl_ParentHeight) OrElse ldbl_ParentHeight <= 0 Then Return Double.NaN
        Return Math.Min(MaxComboBoxHeight, Math.Max(MinComboBoxHeight, ldbl_ParentHeight / 10))
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Throw New NotSupportedException()
    End Function

End Class

''' <summary>
''' Chooses the check box cell template for a list's select column (ucUsersEditor, the application
''' resource "CellGridSelectCheckBoxSelector"): every row gets CheckBoxTemplate; the empty new-row
''' placeholder (no item) gets none.
''' </summary>
Public Class WC_CellGridSelectCheckBoxSelector
    Inherits DataTemplateSelector

    Public Property CheckBoxTemplate As DataTemplate

    Public Overrides Function SelectTemplate(item As Object, container As DependencyObject) As DataTemplate
        If item Is Nothing Then Return Nothing
        Return CheckBoxTemplate
    End Function

End Class
