' Declares the two kinds of value a report parameter can carry.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing

Public Class ReportDocument


    Public Enum IG_ReportParamDataType As Byte
        StringParameter = 0
        NumberParameter = 1
    End Enum

End Class
