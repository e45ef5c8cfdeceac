''' <summary>
''' Collects search addresses into five parallel lists: each AddSearchAddress call appends one value
''' to every list, so the same index across them describes one address. Username and Password expose
''' fixed values through read-only properties. The constructor sets the current thread's culture to
''' en-US. GetAddressMap takes a zoom factor and declares an Image result.
''' </summary>
Public Class IG_MapPoint

#Region "Class Variables"
    Dim mstr_Username As String = "YOUR_MAPPOINT_USERNAME"
    Dim mstr_Password As String = "YOUR_MAPPOINT_PASSWORD"
    Dim m_Addresses As New ArrayList
    Dim m_Cities As New ArrayList
    Dim m_States As New ArrayList
    Dim m_Zips As New ArrayList
    Dim m_Countries As New ArrayList

    Public ReadOnly Property Username() As String
        Get
            Username = mstr_Username
        End Get
    End Property
    Public ReadOnly Property Password() As String
        Get
            Password = mstr_Password
        End Get
    End Property
#End Region
    Sub New()
        System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo("en-US")
    End Sub

    Public Sub AddSearchAddress(ByVal Address As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal Country As String)
        m_Addresses.Add(Address)
        m_Cities.Add(City)
        m_States.Add(State)
        m_Zips.Add(Zip)
        m_Countries.Add(Country)
    End Sub

    Public Function GetAddressMap(ByVal dblZoom As Double) As Image

    End Function

End Class
