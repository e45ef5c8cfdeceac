''' <summary>
''' The tab container of the lite window (winAtlasLiteContainer): the main tab container, whose
''' home tab the lite window adds itself (ucAtlasLiteHome).
''' </summary>
Public Class MainTabContainerAtlasLite
    Inherits MainTabContainer

End Class
