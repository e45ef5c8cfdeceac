''' <summary>
''' What the machine has installed for the program: the Crystal Reports runtime that the WPF
''' report viewer needs, and where its installer is downloaded from (the client folder of the
''' shared server folder, as for the program's own updates).
''' </summary>
Public Class WC_EnvironmentHelper

    Private Const CrystalReportsEngineAssembly As String = "CrystalDecisions.CrystalReports.Engine, Version=13.0.2000.0, Culture=neutral, PublicKeyToken=692fbea5521e1304"

    ''' <summary>
    ''' True when the Crystal Reports runtime for Visual Studio 2010 (version 13) can be loaded.
    ''' </summary>
    Public Shared Function HasCrystalReportsForVisualStudio2010() As Boolean
        Try
            Return System.Reflection.Assembly.Load(CrystalReportsEngineAssembly) IsNot Nothing
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The runtime installer's file name for this process's bitness.
    ''' </summary>
    Public Shared Function GetCrystalReportsForVisualStudio2010RuntimeInstallerShortFileName() As String
        Return If(Environment.Is64BitProcess, "CRRuntime_64bit_13_0.msi", "CRRuntime_32bit_13_0.msi")
    End Function

    Public Shared Function GetCrystalReportsForVisualStudio2010RuntimeInstallerURL() As String
        Return BelreNo.WC_ApplicationManager.ApplicationInstance.Server1_SharedFolderHTTPPath & "/client/" & GetCrystalReportsForVisualStudio2010RuntimeInstallerShortFileName()
    End Function

End Class
