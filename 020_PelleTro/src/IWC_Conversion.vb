''' <summary>
''' Declares conversion setup and run steps, plus a writer that consumes an IDataReader.
''' </summary>
Public Interface IWC_Conversion
    Sub InitializeSettings()
    Sub InitializeConnectionStrings()
    Sub InitializeDynamicSettings()
    Sub InitializeConversion()
    Sub RunConversion()
End Interface

Public Interface WC_IBulkCopyProvider
    Sub WriteToServer(ByVal reader As IDataReader)
End Interface
