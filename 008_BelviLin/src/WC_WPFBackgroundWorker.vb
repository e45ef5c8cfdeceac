Option Strict On
Option Explicit On

Imports System.ComponentModel
Imports Microsoft.VisualBasic

''' <summary>
''' Provides a class to execute background processing
''' </summary>
Public Class WC_WPFBackgroundWorker
    Inherits BackgroundWorker

End Class
