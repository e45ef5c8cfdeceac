' Test conversion that keeps the base settings, adds one extra setting keyed "Test Setting", and
' when run only calls the base AddEvents.
Imports WelviNo

Public Class Conv_JalranoAssocTest
    Inherits WC_CommonConversion_OBTARA

    Public Sub New()
        Name = "Test Jalrano Assoc"
    End Sub

    Public Overrides Sub InitializeSettings()
        MyBase.InitializeSettings()

        Dim wcsAssociationsOnly As New WC_ConversionSetting("Test Setting", "")
        ConversionSettings.Add(wcsAssociationsOnly)
    End Sub

    Public Overrides Sub RunConversion()
        MyBase.AddEvents()
    End Sub
End Class
