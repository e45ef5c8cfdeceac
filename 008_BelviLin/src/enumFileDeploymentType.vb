''' <summary>
''' How an update reaches the machine. AppStart is the installer that the launcher runs as the
''' program starts (WC_FileDownloadViewModel.DeploymentTypeEnum.Installer); ucFileDownload starts it
''' on its own only for an administrator.
''' </summary>
Public Enum enumFileDeploymentType
    AppStart = WC_FileDownloadViewModel.DeploymentTypeEnum.Installer
End Enum
