''' <summary>
''' Describes one callable method on a gateway class: its name, its owning WC_GatewayClass, a static
''' flag, its return type and an ordered list of WC_GatewayMethodParam. Readable text is built from
''' these parts. ReturnTypeAsString and each parameter's TypeAsString shorten framework type names,
''' ParametersAsString joins the parameters, and Description combines the two lazily. SampleURL
''' assembles a gateway.aspx query string from the owning class, the method name, the output type
''' and one placeholder value per parameter. ReturnType must be set before Description or
''' ReturnTypeAsString is read, and each parameter's Type must be set before ParametersAsString,
''' Description or SampleURL is read.
''' </summary>
Public Class WC_GatewayMethod
    Inherits WC_DataStructureBase

    Private mstr_Name As String = ""
    Public Property Name As String
        Get
            Return mstr_Name
        End Get
        Set(value As String)
            mstr_Name = value
            OnPropertyChanged("Name")
        End Set
    End Property

    Private mstr_DisplayName As String = ""
    Public Property DisplayName As String
        Get
            If mstr_DisplayName.Trim = "" Then
                ' Example: "get_Total" becomes "Total". The result is stored in the field, so
                ' renaming the method afterwards leaves DisplayName unchanged until it is blanked.
                mstr_DisplayName = Name.Replace("get_", "")
            End If
            Return mstr_DisplayName
        End Get
        Set(value As String)
            mstr_DisplayName = value
            OnPropertyChanged("DisplayName")
        End Set
    End Property

    Private mstr_Description As String = ""
    Public Property Description As String
        Get
            ' The computed text is stored in the field, so parameters or a return type added after
            ' the first read are not reflected until Description is set to an empty value.
            If mstr_Description.Trim = "" Then
                If Parameters.Count > 0 Then
                    mstr_Description = "Accepts " & ParametersAsString
                End If
                ' This relies on ReturnTypeAsString turning System.Void into "Void". Example:
                ' parameter id of type System.Int32 with return type System.String gives "Accepts
                ' (id[Int32])  Returns String".
                If ReturnTypeAsString <> "Void" Then
                    mstr_Description = mstr_Description & "  Returns " & ReturnTypeAsString
                End If
            End If
            Return mstr_Description
        End Get
        Set(value As String)
            mstr_Description = value
            OnPropertyChanged("Description")
        End Set
    End Property

    ''' <summary>
    ''' Starts as a new, empty WC_GatewayClass, so SampleURL can read Namespace and Name even before
    ''' an owner is assigned.
    ''' </summary>
    Private mobj_GatewayClass As New WC_GatewayClass
    Public Property GatewayClass As WC_GatewayClass
        Get
            Return mobj_GatewayClass
        End Get
        Set(value As WC_GatewayClass)
            mobj_GatewayClass = value
            OnPropertyChanged("GatewayClass")
        End Set
    End Property

    Private mbol_IsStatic As Boolean = False
    Public Property IsStatic As Boolean
        Get
            Return mbol_IsStatic
        End Get
        Set(value As Boolean)
            mbol_IsStatic = value
            OnPropertyChanged("IsStatic")
        End Set
    End Property

    Private mobj_ReturnType As System.Type = Nothing
    Public Property ReturnType As System.Type
        Get
            Return mobj_ReturnType
        End Get
        Set(value As System.Type)
            mobj_ReturnType = value
            OnPropertyChanged("ReturnType")
        End Set
    End Property

    Public ReadOnly Property ReturnTypeAsString As String
        Get
            ' The generic replacements run before "System." is stripped, because afterwards the
            ' full names would no longer match. Example: List(Of String) becomes
            ' "System.Collections.Generic.List`1[System.String]", then "List Of [System.String]",
            ' then "List Of [String]". The ObservableCollection pattern leaves a leading "System."
            ' that the last Replace removes.
            Dim lstr_ReturnTypeAsString As String = ReturnType.ToString
            lstr_ReturnTypeAsString = lstr_ReturnTypeAsString.Replace("System.Collections.Generic.List`1", "List Of ")
            lstr_ReturnTypeAsString = lstr_ReturnTypeAsString.Replace("Collections.ObjectModel.ObservableCollection`1", "Collection Of ")
            lstr_ReturnTypeAsString = lstr_ReturnTypeAsString.Replace("System.", "")
            Return lstr_ReturnTypeAsString
        End Get
    End Property

    Private mlst_Parameters As New List(Of WC_GatewayMethodParam)
    Public Property Parameters As List(Of WC_GatewayMethodParam)
        Get
            Return mlst_Parameters
        End Get
        Set(value As List(Of WC_GatewayMethodParam))
            mlst_Parameters = value
            OnPropertyChanged("Parameters")
        End Set
    End Property

    Public ReadOnly Property ParametersAsString As String
        Get
            Dim lstr_ParametersAsString As String = ""
            ' Each parameter is rendered as Name[Type], separated by commas. Example: "id[Int32],
            ' name[String]", which is then wrapped as "(id[Int32], name[String])".
            For Each lobj_GatewayMethodParam As WC_GatewayMethodParam In Parameters
                If lstr_ParametersAsString.Trim <> "" Then
                    lstr_ParametersAsString = lstr_ParametersAsString & ", "
                End If
                lstr_ParametersAsString = lstr_ParametersAsString & lobj_GatewayMethodParam.Name & "[" & lobj_GatewayMethodParam.TypeAsString & "]"
            Next
            ' With no parameters the result is an empty string without parentheses, and
            ' Description then omits its "Accepts" part.
            If lstr_ParametersAsString.Trim <> "" Then
                lstr_ParametersAsString = "(" & lstr_ParametersAsString & ")"
            End If
            Return lstr_ParametersAsString
        End Get
    End Property

    Public ReadOnly Property SampleURL As String
        Get
            Dim lstr_SampleURL As String = ""
            ' The output type is json unless OutputsOnlyXML has been set.
            Dim lstr_OutputType As String = "json"
            If OutputsOnlyXML Then
                lstr_OutputType = "xml"
            End If
            ' Example: namespace "WelviNo", class "WC_Orders" and method "GetOrder" give
            ' "/external/wcpages/v12/gateway/gateway.aspx?OutputType=json&Namespace=WelviNo&TypeName=WC_Orders&MethodName=GetOrder".
            lstr_SampleURL = "/external/wcpages/v12/gateway/gateway.aspx?OutputType=" & lstr_OutputType & "&Namespace=" & GatewayClass.Namespace & "&TypeName=" & GatewayClass.Name & "&MethodName=" & Name
            For Each lobj_Param As WC_GatewayMethodParam In Parameters
                ' Each parameter is appended as &Name=value in list order. The value comes from
                ' GetObjectDefaultValue for the parameter's Type, converted with ToString; the
                ' parameter's own DefaultValue is not used.
                lstr_SampleURL = lstr_SampleURL & "&" & lobj_Param.Name & "=" & GetObjectDefaultValue(lobj_Param.Type).ToString
            Next
            Return lstr_SampleURL
        End Get
    End Property

    ''' <summary>
    ''' Its only effect in this class is to switch SampleURL's OutputType from json to xml.
    ''' </summary>
    Private mbol_OutputsOnlyXML As Boolean = False
    Public Property OutputsOnlyXML() As Boolean
        Get
            Return mbol_OutputsOnlyXML
        End Get
        Set(ByVal value As Boolean)
            mbol_OutputsOnlyXML = value
            OnPropertyChanged("OutputsOnlyXML")
        End Set
    End Property

End Class
