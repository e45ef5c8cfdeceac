''' <summary>
''' Describes a class exposed through the gateway by its name and namespace, and supplies display
''' text that fills in lazily. The DisplayName and Description getters compute a value when their
''' field is blank, then store it back in the field. Later changes to Name or Namespace therefore
''' don't refresh those values until the field is blanked by setting an empty value. The setters
''' raise change notification through the base class; the lazy fills inside the getters do not.
''' </summary>
Public Class WC_GatewayClass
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
                ' Example: Name "get_Orders" gives "Orders". Replace removes every "get_" in the
                ' name, not only a leading one.
                mstr_DisplayName = Name.Replace("get_", "")
            End If
            Return mstr_DisplayName
        End Get
        Set(value As String)
            mstr_DisplayName = value
            OnPropertyChanged("DisplayName")
        End Set
    End Property

    Private mstr_Namespace As String = ""
    Public Property [Namespace] As String
        Get
            Return mstr_Namespace
        End Get
        Set(value As String)
            mstr_Namespace = value
            OnPropertyChanged("Namespace")
        End Set
    End Property

    Private mstr_Description As String = ""
    Public Property Description As String
        Get
            If mstr_Description.Trim = "" Then
                ' The namespace comparison is exact and case-sensitive, so "welvino" falls through
                ' to the manager check.
                If [Namespace] = "WelviNo" Then
                    Dim lstr_ClassName As String = Name.ToLower.Replace("wc_", "")
                    Dim lstr_Articlie As String = " a"
                    ' Example: Name "WC_Order" gives the lowered class name "order" and the
                    ' article "a"; a name such as "WC_Account" takes "an" instead.
                    If lstr_ClassName.ToLower.Trim.StartsWith("a") Then
                        lstr_Articlie = " an "
                    End If
                    mstr_Description = "Represents " & lstr_Articlie & " " & lstr_ClassName & " object"
                ElseIf Name.ToLower.Trim.Contains("manager") Then
                    mstr_Description = "Handles interactions with the " & Name.ToLower.Replace("wc_", "").Replace("manager", "") & " module."
                End If
            End If
            Return mstr_Description
        End Get
        Set(value As String)
            mstr_Description = value
            OnPropertyChanged("Description")
        End Set
    End Property
End Class
