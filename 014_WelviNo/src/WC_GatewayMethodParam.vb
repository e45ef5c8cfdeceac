''' <summary>
''' Describes one parameter of a gateway method: its name, display name, description, CLR type,
''' default value and an optional flag. Each setter raises change notification through the base
''' class. WC_GatewayMethod reads Name and TypeAsString to build its parameter text, and reads Type
''' to pick the placeholder values in its sample URL.
''' </summary>
Public Class WC_GatewayMethodParam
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
                ' Falls back to Name on the first read while the field is blank, then stores that
                ' value, so a later rename leaves DisplayName as it was.
                mstr_DisplayName = Name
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
            Return mstr_Description
        End Get
        Set(value As String)
            mstr_Description = value
            OnPropertyChanged("Description")
        End Set
    End Property

    Private mstr_Type As System.Type = Nothing
    Public Property [Type] As System.Type
        Get
            Return mstr_Type
        End Get
        Set(value As System.Type)
            mstr_Type = value
            OnPropertyChanged("Type")
        End Set
    End Property

    ''' <summary>
    ''' Held for callers to use. WC_GatewayMethod.SampleURL does not read it; it derives its
    ''' placeholder value from Type instead.
    ''' </summary>
    Private mobj_DefaultValue As Object = Nothing
    Public Property DefaultValue As Object
        Get
            Return mobj_DefaultValue
        End Get
        Set(value As Object)
            mobj_DefaultValue = value
            OnPropertyChanged("DefaultValue")
        End Set
    End Property

    Public ReadOnly Property TypeAsString As String
        Get
            ' Type must be set first. The names are shortened the same way as in
            ' WC_GatewayMethod.ReturnTypeAsString. Example: System.Int32 gives "Int32", and
            ' List(Of Integer) gives "List Of [Int32]".
            Dim lstr_TypeAsString As String = [Type].ToString
            lstr_TypeAsString = lstr_TypeAsString.Replace("System.Collections.Generic.List`1", "List Of ")
            lstr_TypeAsString = lstr_TypeAsString.Replace("Collections.ObjectModel.ObservableCollection`1", "Collection Of ")
            lstr_TypeAsString = lstr_TypeAsString.Replace("System.", "")
            Return lstr_TypeAsString
        End Get
    End Property

    Private mbol_IsOptional As Boolean = False
    Public Property IsOptional As Boolean
        Get
            Return mbol_IsOptional
        End Get
        Set(value As Boolean)
            mbol_IsOptional = value
            OnPropertyChanged("IsOptional")
        End Set
    End Property
End Class
