' Holds the shared list of background process records that WC_WPFApplicationHelper adds to and
' removes from; the setter replaces the whole list.
Imports WelviNo

Friend Module WC_WPFCommonDataManager
   Private mobj_BackgroundProcesses As New List(Of WC_BackgroundProcess)
   Public Property BackgroundProcesses() As List(Of WC_BackgroundProcess)
       Get
           Return mobj_BackgroundProcesses
       End Get
       Set(ByVal value As List(Of WC_BackgroundProcess))
           mobj_BackgroundProcesses = value
       End Set
   End Property

End Module
