''' <summary>
''' Holds one affiliation code type record: an integer key, code and description strings, an integer
''' AssignedTo, two dates and a ChangedBy string, each marked WC_DataStructure(True). Unlike the
''' other records here, its setters pass the bare property name to the base OnPropertyChanged
''' instead of building a PropertyChangedEventArgs, so they depend on the base class offering a
''' string overload. Each setter stores first and notifies second without comparing against the old
''' value, so repeating a value still raises an event. DateCreated and DateChanged default to
''' Date.Today, which is midnight at the start of the day the instance is built, not the moment of
''' construction.
''' </summary>
Public Class WC_AffCodeType
    Inherits WC_DataStructureBase

    Dim mint_AffCodeTypeID As Int32 = 0
    <WC_DataStructure(True)>
    Public Property AffCodeTypeID As Int32
        Get
            Return mint_AffCodeTypeID
        End Get
        Set(value As Int32)
            mint_AffCodeTypeID = value
            OnPropertyChanged("AffCodeTypeID")
        End Set
    End Property

    Dim mstr_AffCodeType As String = ""
    <WC_DataStructure(True)>
    Public Property AffCodeType As String
        Get
            Return mstr_AffCodeType
        End Get
        Set(value As String)
            mstr_AffCodeType = value
            OnPropertyChanged("AffCodeType")
        End Set
    End Property

    Dim mstr_Descr As String = ""
    <WC_DataStructure(True)>
    Public Property Descr As String
        Get
            Return mstr_Descr
        End Get
        Set(value As String)
            mstr_Descr = value
            OnPropertyChanged("Descr")
        End Set
    End Property

    Dim mint_AssignedTo As Int32 = 0
    <WC_DataStructure(True)>
    Public Property AssignedTo As Int32
        Get
            Return mint_AssignedTo
        End Get
        Set(value As Int32)
            mint_AssignedTo = value
            OnPropertyChanged("AssignedTo")
        End Set
    End Property

    Dim mdte_DateCreated As Date = Date.Today
    <WC_DataStructure(True)>
    Public Property DateCreated As Date
        Get
            Return mdte_DateCreated
        End Get
        Set(value As Date)
            mdte_DateCreated = value
            OnPropertyChanged("DateCreated")
        End Set
    End Property

    Dim mdte_DateChanged As Date = Date.Today
    <WC_DataStructure(True)>
    Public Property DateChanged As Date
        Get
            Return mdte_DateChanged
        End Get
        Set(value As Date)
            mdte_DateChanged = value
            OnPropertyChanged("DateChanged")
        End Set
    End Property

    Dim mstr_ChangedBy As String = ""
    <WC_DataStructure(True)>
    Public Property ChangedBy As String
        Get
            Return mstr_ChangedBy
        End Get
        Set(value As String)
            mstr_ChangedBy = value
            OnPropertyChanged("ChangedBy")
        End Set
    End Property
End Class
