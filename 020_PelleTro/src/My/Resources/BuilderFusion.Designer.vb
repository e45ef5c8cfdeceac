Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Class BuilderFusion

        Private Shared resourceMan As Global.System.Resources.ResourceManager

        Private Shared resourceCulture As Global.System.Globalization.CultureInfo

        Friend Sub New()
            MyBase.New()
        End Sub

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("PelleTro.BuilderFusion", GetType(BuilderFusion).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend Shared ReadOnly Property Export_Accounting() As String
            Get
                Return ResourceManager.GetString("Export_Accounting", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Export_Accounting2() As String
            Get
                Return ResourceManager.GetString("Export_Accounting2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Export_AdditionalInformation() As String
            Get
                Return ResourceManager.GetString("Export_AdditionalInformation", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Export_AdditionalInformation1() As String
            Get
                Return ResourceManager.GetString("Export_AdditionalInformation1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Export_BusinessActivities() As String
            Get
                Return ResourceManager.GetString("Export_BusinessActivities", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Export_Committees() As String
            Get
                Return ResourceManager.GetString("Export_Committees", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Export_CompanyInformation1() As String
            Get
                Return ResourceManager.GetString("Export_CompanyInformation1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Export_CompanyInformation2() As String
            Get
                Return ResourceManager.GetString("Export_CompanyInformation2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Export_Councils() As String
            Get
                Return ResourceManager.GetString("Export_Councils", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Export_Events() As String
            Get
                Return ResourceManager.GetString("Export_Events", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Export_Events2() As String
            Get
                Return ResourceManager.GetString("Export_Events2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Export_Events3() As String
            Get
                Return ResourceManager.GetString("Export_Events3", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Export_Messaging() As String
            Get
                Return ResourceManager.GetString("Export_Messaging", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Export_BELBETOInformation1() As String
            Get
                Return ResourceManager.GetString("Export_BELBETOInformation1", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Export_BELBETOInformation2() As String
            Get
                Return ResourceManager.GetString("Export_BELBETOInformation2", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Export_Notes() As String
            Get
                Return ResourceManager.GetString("Export_Notes", resourceCulture)
            End Get
        End Property

        Friend Shared ReadOnly Property Export_Relationships() As String
            Get
                Return ResourceManager.GetString("Export_Relationships", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
