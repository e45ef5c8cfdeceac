' Drives a configuration-settings screen. The constructor fixes which group, batch and sub-batch
' of settings to work on, and LoadSettingsCommand pulls those settings through
' WC_ConfigSettingManager into an observable collection. ValidateSettingsCommandMethod stamps each
' setting with IsValid and a message, and SaveCommand writes the settings back.
' SettingValuesAreValid only reads the flags that validation left behind, so validation has to run
' before that property means anything. ReplaceValuesWithSystemThemeValues overwrites matching
' settings in memory with a theme's values without saving them, and the remaining string
' properties are overridable labels and messages that raise change notifications for binding.
Imports BelreNo
Imports WelviNo
Imports System.IO
Imports System.Web
Imports System.Windows.Data


Public Class WC_ConfigSettingsViewModel
    Inherits WC_ViewModelBase

    ''' <summary>
    ''' Holds the loaded settings. The collection view and validation both read through this field,
    ''' so replacing it in LoadSettingsCommand also changes what they see.
    ''' </summary>
    Private mobj_ConfigSettingsCollection As New WelviNo.WC_ObservableCollection(Of WelviNo.WC_ConfigSetting)
    ''' <summary>
    ''' One manager instance is reused for load, save and delete. LoadSettingsCommand sets its group
    ''' and batch filters before fetching.
    ''' </summary>
    Private mobj_ConfigSettingsManager As New BelreNo.WC_ConfigSettingManager
    ''' <summary>
    ''' Starts as Nothing, which for an enum is its zero value, until the constructor assigns the
    ''' real group.
    ''' </summary>
    Private mobj_SettingGroup As WelviNo.WC_ConfigSetting.SettingGroupEnum = Nothing
    Private mstr_SettingBatch As String = ""
    Private mstr_SettingSubBatch As String = ""
    Private mstr_Title As String = "Belbenix Connect"
    Private mstr_SubTitle As String = ""
    Private mstr_SettingColumnNameLabelText As String = "Setting"
    Private mstr_SettingColumnValueLabelText As String = "Value(s)"
    Private mstr_SaveButtonText As String = "Save Settings"
    Private mstr_NoSettingsFoundText As String = "No Settings Found"
    ''' <summary>
    ''' Blank until it is first read or set; the getter fills it lazily from the site's image media
    ''' directory.
    ''' </summary>
    Private mstr_ImageUploadRemoteFolderRootRelativePath As String = ""
    Private mstr_FileUploadRemoteFolderRootRelativePath As String = ""
    Private mstr_RequiredFieldIndicatorText As String = "*"
    Private mstr_SettingsSavedText As String = "Settings Saved"
    Private mstr_ValidationErrorsFoundText As String = "Please correct the validation errors found above"
    Private mstr_RequiredSettingPostIndicatorText As String = "indicates a required setting"
    ''' <summary>
    ''' Read only by LoadSettingsCommand, so it has to be set before loading to take effect. Its
    ''' setter raises no change notification.
    ''' </summary>
    Private mbol_HideInternalSettings As Boolean = False


    ''' <summary>
    ''' Returns the view over whatever collection the field holds at the moment, so it follows the
    ''' field after LoadSettingsCommand replaces it.
    ''' </summary>
    Public ReadOnly Property ConfigSettingsCollectionView() As CollectionView
        Get
            Return mobj_ConfigSettingsCollection.CollectionView
        End Get
    End Property

    Public ReadOnly Property ConfigSettingsCollection() As WelviNo.WC_ObservableCollection(Of WelviNo.WC_ConfigSetting)
        Get
            Return mobj_ConfigSettingsCollection
        End Get
    End Property

    Public Property SettingGroup() As WelviNo.WC_ConfigSetting.SettingGroupEnum
        Get
            Return mobj_SettingGroup
        End Get
        Set(value As WelviNo.WC_ConfigSetting.SettingGroupEnum)
            mobj_SettingGroup = value
            OnPropertyChanged("SettingGroup")
        End Set
    End Property

    Public Property SettingBatch As String
        Get
            Return mstr_SettingBatch
        End Get
        Set(value As String)
            mstr_SettingBatch = value
            OnPropertyChanged("SettingBatch")
        End Set
    End Property

    Public Property SettingSubBatch As String
        Get
            Return mstr_SettingSubBatch
        End Get
        Set(value As String)
            mstr_SettingSubBatch = value
            OnPropertyChanged("SettingSubbatch")
        End Set
    End Property

    Public Property Title As String
        Get
            Return mstr_Title
        End Get
        Set(value As String)
            mstr_Title = value
            OnPropertyChanged("Title")
        End Set
    End Property

    Public Property SubTitle As String
        Get
            Return mstr_SubTitle
        End Get
        Set(value As String)
            mstr_SubTitle = value
            OnPropertyChanged("SubTitle")
        End Set
    End Property

    Public Property SettingColumnNameLabelText As String
        Get
            Return mstr_SettingColumnNameLabelText
        End Get
        Set(value As String)
            mstr_SettingColumnNameLabelText = value
            OnPropertyChanged("SettingColumnNameLabelText")
        End Set
    End Property

    Public Property SettingColumnValueLabelText As String
        Get
            Return mstr_SettingColumnValueLabelText
        End Get
        Set(value As String)
            mstr_SettingColumnValueLabelText = value
            OnPropertyChanged("SettingColumnValueLabelText")
        End Set
    End Property

    Public Property SaveButtonText As String
        Get
            Return mstr_SaveButtonText
        End Get
        Set(value As String)
            mstr_SaveButtonText = value
            OnPropertyChanged("SaveButtonText")
        End Set
    End Property

    Public Property NoSettingsFoundText As String
        Get
            Return mstr_NoSettingsFoundText
        End Get
        Set(value As String)
            mstr_NoSettingsFoundText = value
            OnPropertyChanged("NoSettingsFoundText")
        End Set
    End Property

    Public Property ImageUploadRemoteFolderRootRelativePath As String
        Get
            ' Resolves the path only while it is blank or whitespace and a web request is present.
            ' The result is cached in the field without raising PropertyChanged, so later reads
            ' skip the lookup. Outside a request, the stored blank value is returned as it is.
            If mstr_ImageUploadRemoteFolderRootRelativePath.Trim = "" Then
                If HttpContext.Current IsNot Nothing Then
                    Dim mObj_SystemURLManager As BelreNo.WC_SystemURLManager = New BelreNo.WC_SystemURL
                    Dim lstr_RelativePath As String = mObj_SystemURLManager.GetImageMediaDirectory_RootRelative()
                    mstr_ImageUploadRemoteFolderRootRelativePath = lstr_RelativePath
                End If
            End If

            Return mstr_ImageUploadRemoteFolderRootRelativePath
        End Get
        Set(value As String)
            mstr_ImageUploadRemoteFolderRootRelativePath = value
            OnPropertyChanged("ImageUploadRemoteFolderRootRelativePath")
        End Set
    End Property

    Public Property FileUploadRemoteFolderRootRelativePath As String
        Get
            ' Uses the same lazy rule as the image path, but resolves the document media
            ' directory.
            If mstr_FileUploadRemoteFolderRootRelativePath.Trim = "" Then
                If HttpContext.Current IsNot Nothing Then
                    Dim mObj_SystemURLManager As BelreNo.WC_SystemURLManager = New BelreNo.WC_SystemURL
                    Dim lstr_RelativePath As String = mObj_SystemURLManager.GetDocumentMediaDirectory_RootRelative()
                    mstr_FileUploadRemoteFolderRootRelativePath = lstr_RelativePath
                End If
            End If

            Return mstr_FileUploadRemoteFolderRootRelativePath
        End Get
        Set(value As String)
            mstr_FileUploadRemoteFolderRootRelativePath = value
            OnPropertyChanged("FileUploadRemoteFolderRootRelativePath")
        End Set
    End Property

    ''' <summary>
    ''' Reports the IsValid flags last written by ValidateSettingsCommandMethod instead of
    ''' re-checking the values. It stops at the first invalid setting and returns True for an empty
    ''' collection.
    ''' </summary>
    Public ReadOnly Property SettingValuesAreValid As Boolean
        Get
            Dim lbol_SettingValuesAreValid As Boolean = True

            For Each mobj_Setting As WelviNo.WC_ConfigSetting In ConfigSettingsCollectionView
                'Do our individual validation.
                If mobj_Setting.IsValid = False Then
                    lbol_SettingValuesAreValid = False
                    Exit For
                End If
            Next

            Return lbol_SettingValuesAreValid
        End Get
    End Property

    Public Property RequiredFieldIndicatorText As String
        Get
            Return mstr_RequiredFieldIndicatorText
        End Get
        Set(value As String)
            mstr_RequiredFieldIndicatorText = value
            OnPropertyChanged("RequiredFieldIndicatorText")
        End Set
    End Property

    Public Property SettingsSavedText As String
        Get
            Return mstr_SettingsSavedText
        End Get
        Set(value As String)
            mstr_SettingsSavedText = value
            OnPropertyChanged("SettingsSavedText")
        End Set
    End Property

    Public Property ValidationErrorsFoundText As String
        Get
            Return mstr_ValidationErrorsFoundText
        End Get
        Set(value As String)
            mstr_ValidationErrorsFoundText = value
            OnPropertyChanged("ValidationErrorsFoundText")
        End Set
    End Property

    Public Property RequiredSettingPostIndicatorText As String
        Get
            Return mstr_RequiredSettingPostIndicatorText
        End Get
        Set(value As String)
            mstr_RequiredSettingPostIndicatorText = value
            OnPropertyChanged("RequiredSettingPostIndicatorText")
        End Set
    End Property

    Public Property HideInternalSettings As Boolean
        Get
            Return mbol_HideInternalSettings
        End Get
        Set(value As Boolean)
            mbol_HideInternalSettings = value
        End Set
    End Property

    ''' <summary>
    ''' A batch or sub-batch of "/" is turned into an empty string before it is stored, so "/" and
    ''' "" load the same settings. Each assignment goes through the property setters, which raise
    ''' change notifications.
    ''' </summary>
    Public Sub New(Group As WelviNo.WC_ConfigSetting.SettingGroupEnum, Batch As String, SubBatch As String)

        If Batch = "/" Then
            Batch = ""
        End If

        If SubBatch = "/" Then
            SubBatch = ""
        End If



        ' The subtitle shows the group's display name.
        SubTitle = WelviNo.WC_ConfigSetting.GetSettingGroupDisplayName(Group)

        SettingGroup = Group
        SettingBatch = Batch
        SettingSubBatch = SubBatch

    End Sub

    ''' <summary>
    ''' Copies the stored group, batch and sub-batch onto the shared manager. It then fetches
    ''' settings with pick lists loaded, passing the vertical type id of the association returned by
    ''' WC_AssociationInfoManager.
    ''' </summary>
    Public Sub LoadSettingsCommand()

        'Configure manager.
        mobj_ConfigSettingsManager.SettingGroup = mobj_SettingGroup
        mobj_ConfigSettingsManager.SettingBatch = mstr_SettingBatch
        mobj_ConfigSettingsManager.SettingSubBatch = mstr_SettingSubBatch

        Dim lobj_AssociationInfoManager As New BelreNo.WC_AssociationInfoManager
        Dim lobj_AssociationInfo As WelviNo.WC_AssociationInfo = lobj_AssociationInfoManager.GetAssociationInfo()


        'Load config setting.
        mobj_ConfigSettingsManager.LoadPickLists = True

        ' The results are wrapped in a fresh observable collection first, so that the filter below
        ' decides what reaches the bound collection.
        Dim lobj_TempCollection As WelviNo.WC_ObservableCollection(Of WelviNo.WC_ConfigSetting) = New WelviNo.WC_ObservableCollection(Of WelviNo.WC_ConfigSetting)(mobj_ConfigSettingsManager.GetConfigSettings(SettingGroup, SettingBatch, SettingSubBatch, False, False, lobj_AssociationInfo.AssociationVerticalTypeId))

        ' With internal settings hidden, only non-Internal settings are appended to the existing
        ' collection. Otherwise the field is replaced by the fetched collection, and no
        ' PropertyChanged is raised for the collection properties. Example: if A is internal and B
        ' is not, hiding on adds only B, and hiding off shows both.
        If HideInternalSettings Then
            For Each mobj_ConfigSetting In lobj_TempCollection
                If Not mobj_ConfigSetting.Internal Then
                    mobj_ConfigSettingsCollection.Add(mobj_ConfigSetting)
                End If
            Next
        Else
            mobj_ConfigSettingsCollection = lobj_TempCollection
        End If


    End Sub

    ''' <summary>
    ''' Checks each setting in the view and writes IsValid and ValidationMessage onto the setting
    ''' itself. Earlier results are reset to valid and empty first, so a setting that has been
    ''' corrected since the last run is cleared.
    ''' </summary>
    Public Sub ValidateSettingsCommandMethod()

        For Each mobj_Setting As WelviNo.WC_ConfigSetting In ConfigSettingsCollectionView

            'Do our individual validation.
            mobj_Setting.IsValid = True
            mobj_Setting.ValidationMessage = ""

            ' The branches form one ElseIf chain, so each setting gets at most one check. A blank
            ' required value is reported as Required and skips its type check. If a setting has
            ' several type flags, only the first one in this order is checked: double, number,
            ' phone, boolean, date, URL, color, email, file, image. Blank optional values pass
            ' every type check except the file-extension check below.
            If mobj_Setting.SettingValue.ToString.Trim = "" And mobj_Setting.Required = True Then
                'Required.
                mobj_Setting.IsValid = False
                mobj_Setting.ValidationMessage = "Required"


            ElseIf mobj_Setting.ValueIsDouble = True Then
                'Double.
                If mobj_Setting.SettingValue.ToString.Trim <> "" Then
                    If BelreNo.WC_TextUtilities.IsOnlyDecimalCharacters(mobj_Setting.SettingValue.ToString) = False Then
                        mobj_Setting.IsValid = False
                        mobj_Setting.ValidationMessage = "Value must be a valid decimal."
                    End If
                End If


            ElseIf mobj_Setting.ValueIsNumber = True Then
                'Integer.
                If mobj_Setting.SettingValue.ToString.Trim <> "" Then
                    If BelreNo.WC_TextUtilities.IsOnlyNumericCharacters(mobj_Setting.SettingValue.ToString) = False Then
                        mobj_Setting.IsValid = False
                        mobj_Setting.ValidationMessage = "Value must be a valid  number."
                    End If
                End If


            ElseIf mobj_Setting.ValueIsPhoneNumber = True Then
                'Phone Number
                If mobj_Setting.SettingValue.ToString.Trim <> "" Then
                    Dim obj_Phone As New BelreNo.WC_PhoneUtilities
                    If obj_Phone.IsPhoneNumberString(mobj_Setting.SettingValue.ToString) = False Then
                        mobj_Setting.IsValid = False
                        mobj_Setting.ValidationMessage = "Value must be a valid  phone number."
                    End If
                End If

            ElseIf mobj_Setting.ValueIsBoolean = True Then
                'Boolean
                If mobj_Setting.SettingValue.ToString.Trim <> "" Then
                    If BelreNo.WC_TextUtilities.IsOnlyBooleanCharacters(mobj_Setting.SettingValue.ToString) = False Then
                        mobj_Setting.IsValid = False
                        mobj_Setting.ValidationMessage = "Value must be a true/false."
                    End If
                End If


            ElseIf mobj_Setting.ValueIsDate = True Then
                'Date
                If mobj_Setting.SettingValue.ToString.Trim <> "" Then
                    If BelreNo.WC_TextUtilities.IsOnlyDateCharacters(mobj_Setting.SettingValue.ToString) = False Then
                        mobj_Setting.IsValid = False
                        mobj_Setting.ValidationMessage = "Value must be a valid  date."
                    End If
                End If

            ElseIf mobj_Setting.ValueIsURL = True Then
                'INTERNET URL (Absolute)
                If mobj_Setting.SettingValue.ToString.Trim <> "" Then
                    If BelreNo.WC_WebUtilities.IsValidAbsoluteURL(mobj_Setting.SettingValue.ToString) = False Then
                        mobj_Setting.IsValid = False
                        mobj_Setting.ValidationMessage = "Value must be a valid  absolute url such as http://www.website.com"
                    End If
                End If

            ElseIf mobj_Setting.ValueIsColor = True Then
                'COLOR.
                If mobj_Setting.SettingValue.ToString.Trim <> "" Then
                    If BelreNo.WC_TextUtilities.IsHexColor(mobj_Setting.SettingValue.ToString) = False Then
                        mobj_Setting.IsValid = False
                        mobj_Setting.ValidationMessage = "Value must be a valid hex color."
                    End If
                End If

            ElseIf mobj_Setting.ValueIsEmail = True Then
                'EMAIL.
                If mobj_Setting.SettingValue.ToString.Trim <> "" Then
                    If BelreNo.WC_EmailUtilities.IsValidEmailOrSemicolonSeperatedListOfEmails(mobj_Setting.SettingValue.ToString) = False Then
                        mobj_Setting.IsValid = False
                        mobj_Setting.ValidationMessage = "Value must be a valid email address."
                    End If
                End If

            ElseIf mobj_Setting.ValueIsString = True And mobj_Setting.ValueAllowsFileUpload = True Then
                'STRING.
                'Check file types.
                If mobj_Setting.FileExtensionsAllowed.Count > 0 Then
                    'Check extension.
                    Dim lbol_ExtensionFound As Boolean = False

                    ' When extensions are listed, a blank value leaves lbol_ExtensionFound False,
                    ' so an empty optional file setting is still flagged with the extension
                    ' message. With no extensions listed, any value passes.
                    If mobj_Setting.SettingValue.ToString.Trim <> "" Then
                        For Each lstr_Extension In mobj_Setting.FileExtensionsAllowed
                            ' Path.GetExtension returns the extension with its leading dot, and
                            ' both sides are lower-cased and trimmed. So "Logo.PNG" matches an
                            ' allowed entry of ".png" but not one of "png".
                            If Path.GetExtension(mobj_Setting.SettingValue.ToString).ToLower.Trim = lstr_Extension.ToLower.Trim Then
                                lbol_ExtensionFound = True
                                Exit For
                            End If
                        Next
                    End If


                    If lbol_ExtensionFound = False Then
                        mobj_Setting.IsValid = False
                        ' The message lists the allowed extensions as joined by WC_ListHelper.
                        mobj_Setting.ValidationMessage = "File must have one of the following extensions: " & BelreNo.WC_ListHelper.ConvertListToCommaSeperatedString(mobj_Setting.FileExtensionsAllowed, False)
                    End If
                End If


            ElseIf mobj_Setting.ValueIsString = True And mobj_Setting.ValueIsImageURL = True Then
                'IMAGE.
                'Check file types.
                If mobj_Setting.SettingValue.ToString.Trim <> "" And mobj_Setting.Required = True Then
                    ' Image extensions are checked only when the value is non-blank and the
                    ' setting is required, so a non-required image setting passes whatever its
                    ' extension.
                    If mobj_Setting.FileExtensionsAllowed.Count > 0 Then
                        'Check extension.
                        Dim lbol_ExtensionFound As Boolean = False

                        If mobj_Setting.SettingValue.ToString.Trim <> "" Then
                            For Each lstr_Extension In mobj_Setting.FileExtensionsAllowed
                                If Path.GetExtension(mobj_Setting.SettingValue.ToString).ToLower.Trim = lstr_Extension.ToLower.Trim Then
                                    lbol_ExtensionFound = True
                                    Exit For
                                End If
                            Next
                        End If


                        If lbol_ExtensionFound = False Then
                            mobj_Setting.IsValid = False
                            mobj_Setting.ValidationMessage = "Image must have one of the following extensions: " & BelreNo.WC_ListHelper.ConvertListToCommaSeperatedString(mobj_Setting.FileExtensionsAllowed, False)
                        End If
                    End If
                End If


            ElseIf mobj_Setting.ValueIsString = True And mobj_Setting.ValueIsHTML = True Then
                'HTML text.

            ElseIf mobj_Setting.ValueIsString = True And mobj_Setting.ValueIsHTML = False Then
                'STRING.

            End If


        Next

        ' Notifies bindings so that SettingValuesAreValid is read again after the new flags are
        ' written.
        OnPropertyChanged("SettingValuesAreValid")

    End Sub

    Public Sub NewComand()

    End Sub

    ''' <summary>
    ''' Saves the caller's list as given, leaving each item's ObjectCollectionState unchanged.
    ''' </summary>
    Public Sub SaveCommand(Collection As List(Of WelviNo.WC_ConfigSetting))
        mobj_ConfigSettingsManager.Save(Collection)
    End Sub

    ''' <summary>
    ''' Marks every setting Modified so that the manager receives all of them in that state. It then
    ''' writes the same list to the database and to the config XML, in that order.
    ''' </summary>
    Public Sub SaveCommand()

        For Each obj As WelviNo.WC_ConfigSetting In ConfigSettingsCollection
            obj.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Modified
        Next

        'Save to DB.
        mobj_ConfigSettingsManager.Save(ConfigSettingsCollection.ToList)

        'Save to XML.
        mobj_ConfigSettingsManager.SaveConfigXML(ConfigSettingsCollection.ToList)

    End Sub

    Public Sub DeleteCommand(obj As WelviNo.WC_ConfigSetting)
        ' Only the setting is passed; the two other arguments are left as Nothing.
        mobj_ConfigSettingsManager.Delete(obj, Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' For each setting whose SettingName matches a theme setting, copies SettingValue and
    ''' SettingValues and marks it Modified. Settings with no matching name keep their values.
    ''' Nothing is saved here, so SaveCommand has to follow to persist the changes.
    ''' </summary>
    Public Sub ReplaceValuesWithSystemThemeValues(Theme As WelviNo.WC_MasterPage.WC_MasterPageTheme)

        Dim mobj_ThemeManager As New BelreNo.WC_ThemeManager

        For Each mobj_ConfigSetting In ConfigSettingsCollection
            ' The theme's settings are fetched again for every setting in the collection. If two
            ' theme entries share a name, the later one's values are the ones kept.
            For Each mobj_ThemeConfigSetting In mobj_ThemeManager.GetThemeConfigSettings(Theme)

                If mobj_ConfigSetting.SettingName = mobj_ThemeConfigSetting.SettingName Then
                    mobj_ConfigSetting.SettingValue = mobj_ThemeConfigSetting.SettingValue
                    mobj_ConfigSetting.SettingValues = mobj_ThemeConfigSetting.SettingValues
                    mobj_ConfigSetting.ObjectCollectionState = WelviNo.WC_DataStructureBase.WC_ObjectCollectionState.Modified
                End If

            Next
        Next

    End Sub

End Class
