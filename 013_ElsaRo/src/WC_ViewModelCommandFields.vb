' <summary>
' The backing fields of the view models' commands, which each command property creates on first
' read and then reuses.
' </summary>

Partial Public Class WC_CCGatewaysViewModel
    ''' <summary>
    ''' Private, yet shared by every declaration of this Partial class, so the class's command
    ''' properties can fill and reuse it; it stays Nothing until one of them does.
    ''' </summary>
    Private mobj_SaveCommand As WC_RelayCommand
    Private mobj_NewCommand As WC_RelayCommand
    Private mobj_DeleteCommand As WC_RelayCommand
End Class

Partial Public Class WC_CE_CreditTypesViewModel
    ''' <summary>
    ''' WC_CE_CreditTypesViewModel, WC_PaymentTypesViewModel and WC_ReportMetaEditorViewModel each
    ''' hold the same four command fields: Save, New, Delete and SelectionChanged.
    ''' </summary>
    Private mobj_SaveCommand As WC_RelayCommand
    Private mobj_NewCommand As WC_RelayCommand
    Private mobj_DeleteCommand As WC_RelayCommand
    ''' <summary>
    ''' Only the three classes with a SelectionChanged field add a fourth command to the Save, New
    ''' and Delete trio.
    ''' </summary>
    Private mobj_SelectionChangedCommand As WC_RelayCommand
End Class

Partial Public Class WC_ClassTypeViewModel
    Private mobj_SaveCommand As WC_RelayCommand
    Private mobj_NewCommand As WC_RelayCommand
    Private mobj_DeleteCommand As WC_RelayCommand
End Class

Partial Public Class WC_EventPriceEditViewModel
    Private mobj_SaveCommand As WC_RelayCommand
    Private mobj_NewCommand As WC_RelayCommand
    Private mobj_DeleteCommand As WC_RelayCommand
End Class

Partial Public Class WC_EventPriceNewViewModel
    Private mobj_SaveCommand As WC_RelayCommand
    Private mobj_NewCommand As WC_RelayCommand
    Private mobj_DeleteCommand As WC_RelayCommand
End Class

Partial Public Class WC_EventPricesViewModel
    Private mobj_SaveCommand As WC_RelayCommand
    Private mobj_NewCommand As WC_RelayCommand
    Private mobj_DeleteCommand As WC_RelayCommand
End Class

Partial Public Class WC_EventStartViewModel
    Private mobj_SaveCommand As WC_RelayCommand
    Private mobj_NewCommand As WC_RelayCommand
    Private mobj_DeleteCommand As WC_RelayCommand
    ''' <summary>
    ''' With six command fields, WC_EventStartViewModel holds the most of any class here. Copy,
    ''' ViewAttendees and AddAttendee appear in no other class.
    ''' </summary>
    Private mobj_CopyCommand As WC_RelayCommand
    Private mobj_ViewAttendeesCommand As WC_RelayCommand
    Private mobj_AddAttendeeCommand As WC_RelayCommand
End Class

Partial Public Class WC_HelpVideoViewModel
    Private mobj_SaveCommand As WC_RelayCommand
    Private mobj_NewCommand As WC_RelayCommand
    Private mobj_DeleteCommand As WC_RelayCommand
End Class

Partial Public Class WC_JobApplicationViewModel
    Private mobj_SaveCommand As WC_RelayCommand
    Private mobj_NewCommand As WC_RelayCommand
    Private mobj_DeleteCommand As WC_RelayCommand
End Class

Partial Public Class WC_PaymentTypesViewModel
    Private mobj_SaveCommand As WC_RelayCommand
    Private mobj_NewCommand As WC_RelayCommand
    Private mobj_DeleteCommand As WC_RelayCommand
    Private mobj_SelectionChangedCommand As WC_RelayCommand
End Class

Partial Public Class WC_ReportMetaEditorViewModel
    Private mobj_SaveCommand As WC_RelayCommand
    Private mobj_NewCommand As WC_RelayCommand
    Private mobj_DeleteCommand As WC_RelayCommand
    Private mobj_SelectionChangedCommand As WC_RelayCommand
End Class

Partial Public Class WC_SocialMediaPostingDialogViewModel
    ''' <summary>
    ''' The posting dialog holds Post and DontPost instead of the Save, New and Delete trio.
    ''' </summary>
    Private mobj_PostCommand As WC_RelayCommand
    Private mobj_DontPostCommand As WC_RelayCommand
End Class

Partial Public Class WC_SocialMediaTypeViewModel
    ''' <summary>
    ''' This class holds a New command field alone, with no Save or Delete beside it.
    ''' </summary>
    Private mobj_NewCommand As WC_RelayCommand
End Class

Partial Public Class WC_SocialMediaViewModel
    Private mobj_SaveCommand As WC_RelayCommand
    Private mobj_NewCommand As WC_RelayCommand
    Private mobj_DeleteCommand As WC_RelayCommand
End Class

Partial Public Class WC_UserViewModel
    Private mobj_SaveCommand As WC_RelayCommand
    Private mobj_NewCommand As WC_RelayCommand
    Private mobj_DeleteCommand As WC_RelayCommand
End Class

Partial Public Class WC_WebContentImageSelectorViewModel
    ''' <summary>
    ''' The image selector holds a single Select command field.
    ''' </summary>
    Private mobj_SelectCommand As WC_RelayCommand
End Class

Partial Public Class WC_eCommerceViewModel
    Private mobj_SaveCommand As WC_RelayCommand
    Private mobj_NewCommand As WC_RelayCommand
    Private mobj_DeleteCommand As WC_RelayCommand
End Class

Partial Public Class WC_CommandViewModel
    ''' <summary>
    ''' This field does not follow the mobj_ naming used everywhere else here, so a search for mobj_
    ''' fields misses it.
    ''' </summary>
    Private privateCommand As WC_RelayCommand
End Class
