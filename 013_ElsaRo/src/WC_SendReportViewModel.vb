' Exports a Crystal Reports document to a file in a format the user picks, for a window that binds
' to this view model. The constructor fills SendReportFormatTypes from the ExportFormatType enum
' and leaves out several formats. It then sorts the list by display name and preselects a default
' entry. ExportCommand runs ExportCommandMethod, which reads the selected format from the list's
' view, builds matching export options and writes the report beneath ReportExportDirectory. Report
' must be assigned before the command runs; afterwards ExportedFilePath and FileExported expose
' the result and raise change notifications.
Imports System.ComponentModel
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.IO
Imports WelviNo

Public Class WC_SendReportViewModel
    Inherits WC_ViewModelBase

#Region "Fields"

    ''' <summary>
    ''' The report to export; it stays Nothing until the Report property is set, and the export
    ''' reads its FileName and calls Export on it.
    ''' </summary>
    Private mobj_Report As ReportDocument = Nothing
    ''' <summary>
    ''' Format choices bound to the view; the current item of its collection view decides which
    ''' format ExportCommandMethod uses.
    ''' </summary>
    Private mcol_SendReportFormatTypes As WC_ObservableCollection(Of WC_NameValue) = New WC_ObservableCollection(Of WC_NameValue)
    Private mstr_ReportExportDirectory As String = ""
    ''' <summary>
    ''' Full path of the most recently written file; empty until the first export succeeds.
    ''' </summary>
    Private mstr_ExportedFilePath As String = ""
    ''' <summary>
    ''' Becomes True after the first successful export, and no shown code sets it back to False.
    ''' </summary>
    Private mbol_FileExported As Boolean = False

#End Region 'Fields

#Region "Constructors"
    ''' <summary>
    ''' Initialize an instance of <see cref="WC_SendReportViewModel"/>
    ''' </summary>
    Public Sub New()
        'Sets the display name for the ViewModel
        DisplayName = "Send Report"

        ' Each enum value becomes one name/value entry. A value with no matching Case below is
        ' still added, with its Name and Value left at the new object's defaults.
        For Each i As Object In [Enum].GetValues(GetType(ExportFormatType))
            Dim sendReportFormatType As New WC_NameValue
            ' Set for formats the user must not be offered; those entries are built but never
            ' added to the list.
            Dim blnHideOption As Boolean = False
            Select Case (i)
                Case ExportFormatType.CharacterSeparatedValues
                    sendReportFormatType.Name = "Comma Seperated Values"
                    sendReportFormatType.Value = i

                Case ExportFormatType.CrystalReport
                    sendReportFormatType.Name = "Crystal Report"
                    sendReportFormatType.Value = i

                Case ExportFormatType.EditableRTF
                    sendReportFormatType.Name = "Editable Rich Text"
                    sendReportFormatType.Value = i
                    blnHideOption = True

                Case ExportFormatType.Excel
                    sendReportFormatType.Name = "Excel (.xls)"
                    sendReportFormatType.Value = i

                Case ExportFormatType.ExcelRecord
                    sendReportFormatType.Name = "Excel (Data Records Only)"
                    sendReportFormatType.Value = i

                Case ExportFormatType.ExcelWorkbook
                    sendReportFormatType.Name = "Excel (.xlsx)"
                    sendReportFormatType.Value = i

                Case ExportFormatType.HTML32
                    sendReportFormatType.Name = "HTML 3.2"
                    sendReportFormatType.Value = i

                Case ExportFormatType.HTML40
                    sendReportFormatType.Name = "HTML 4.0"
                    sendReportFormatType.Value = i

                Case ExportFormatType.NoFormat
                    sendReportFormatType.Name = "No Format"
                    sendReportFormatType.Value = i
                    blnHideOption = True

                Case ExportFormatType.PortableDocFormat
                    sendReportFormatType.Name = "Portable Document Format (pdf)" 'Changed from "PDF" to adhere to standards (Bug #218)
                    sendReportFormatType.Value = i

                Case ExportFormatType.RichText
                    sendReportFormatType.Name = "Rich Text"
                    sendReportFormatType.Value = i

                Case ExportFormatType.RPTR
                    sendReportFormatType.Name = "Crystal Report (Read Only)"
                    sendReportFormatType.Value = i
                    blnHideOption = True

                Case ExportFormatType.TabSeperatedText
                    sendReportFormatType.Name = "Tab Seperated"
                    sendReportFormatType.Value = i
                    blnHideOption = True

                Case ExportFormatType.Text
                    sendReportFormatType.Name = "Text"
                    sendReportFormatType.Value = i

                Case ExportFormatType.WordForWindows
                    sendReportFormatType.Name = "Word"
                    sendReportFormatType.Value = i

                Case ExportFormatType.Xml
                    sendReportFormatType.Name = "XML"
                    sendReportFormatType.Value = i

            End Select

            ' Only entries not flagged as hidden reach the bound collection, so Editable RTF, No
            ' Format, read-only Crystal Report and tab-separated never appear as choices.
            If blnHideOption = False Then
                mcol_SendReportFormatTypes.Add(sendReportFormatType)
            End If
        Next


        'Configure the sort description that was moved from the XAML. Note that this must be done here
        'as it is causing problems when displayed as a tab in the new BaseWindow in the KRP
        Dim sdDisplayName As SortDescription = _
            New System.ComponentModel.SortDescription("Name", ListSortDirection.Ascending)
        ' The sort is applied to the view, not the underlying collection, so the displayed order
        ' follows Name alphabetically whatever the enum order is.
        SendReportFormatTypes.CollectionView.SortDescriptions.Add(sdDisplayName)

        ' Preselects the fourth entry of the sorted view as the default format; which format that
        ' is depends on both the sort and the hidden set, so adding or hiding a format can change
        ' the default.
        SendReportFormatTypes.CollectionView.MoveCurrentToPosition(3)

        'Initialize the report export directory to the temp folder
        If ReportExportDirectory.Trim() = "" Then
            ' The field starts empty, so the temp folder is always the initial directory; callers
            ' can replace it through the property afterwards.
            ReportExportDirectory = Path.GetTempPath()
        End If

    End Sub
#End Region 'Constructors

#Region "Properties"

    Public Property Report() As ReportDocument
        Get
            Return mobj_Report
        End Get
        Set(ByVal value As ReportDocument)
            mobj_Report = value
            ' Raised so bound views refresh; the export itself reads the field directly when the
            ' command runs.
            OnPropertyChanged("Report")
        End Set
    End Property

    Private mobj_SendCommand As WC_RelayCommand
    Public ReadOnly Property ExportCommand() As WC_RelayCommand
        Get
            If mobj_SendCommand Is Nothing Then
                ' Built on first access and reused, so every binding gets the same command
                ' instance; CanExport decides whether it is enabled.
                mobj_SendCommand = New WC_RelayCommand(AddressOf ExportCommandMethod, AddressOf CanExport)
            End If
            Return mobj_SendCommand
        End Get
    End Property

    Public Property ReportExportDirectory() As String
        Get
            Return mstr_ReportExportDirectory
        End Get
        Set(ByVal value As String)
            mstr_ReportExportDirectory = value
            ' Read when the export path is built, so a change applies to the next export only.
            OnPropertyChanged("ReportExportDirectory")
        End Set
    End Property

    Public ReadOnly Property ExportedFilePath() As String
        Get
            Return mstr_ExportedFilePath
        End Get
    End Property

    Public ReadOnly Property FileExported() As Boolean
        Get
            Return mbol_FileExported
        End Get
    End Property
#End Region 'Properties

#Region "Methods"

    ''' <summary>
    ''' Always returns True, so the export command is never disabled, even when no Report has been
    ''' assigned.
    ''' </summary>
    Private Function CanExport() As Boolean

        Return True

    End Function


    Private Sub ExportCommandMethod()

        ' Relies on the view having a current item whose Value holds an ExportFormatType; the
        ' constructor's preselection normally supplies one.
        Dim eftSelectedExportFormatType As ExportFormatType = CType(SendReportFormatTypes.CollectionView.CurrentItem, WC_NameValue).Value
        ' The report's file name without folder or extension becomes the exported file's base
        ' name; e.g. "C:\Reports\Sales.rpt" gives "Sales".
        Dim strReportName As String = Path.GetFileNameWithoutExtension(mobj_Report.FileName)
        Dim strFileExtension As String = ""
        Dim strExportFilePath As String = ""

        Dim exoExportOptions As New ExportOptions
        exoExportOptions.ExportDestinationType = ExportDestinationType.DiskFile
        exoExportOptions.ExportFormatType = eftSelectedExportFormatType

        ' Each case picks the file extension and, where one is created, a format-options object.
        ' Crystal Report, RPTR, tab-separated, text and NoFormat export with the format type
        ' alone, and NoFormat adds no extension at all.
        Select Case eftSelectedExportFormatType

            Case ExportFormatType.CharacterSeparatedValues
                strFileExtension = ".csv"

                Dim csvfoCSVFormatOptions As CharacterSeparatedValuesFormatOptions
                csvfoCSVFormatOptions = ExportOptions.CreateCharacterSeparatedValuesFormatOptions()
                ' Comma delimiter, with group and report sections left out of the CSV output.
                csvfoCSVFormatOptions.Delimiter = ","
                csvfoCSVFormatOptions.GroupSectionsOption = CsvExportSectionsOption.DoNotExport
                csvfoCSVFormatOptions.ReportSectionsOption = CsvExportSectionsOption.DoNotExport
                exoExportOptions.ExportFormatOptions = csvfoCSVFormatOptions

            Case ExportFormatType.CrystalReport
                strFileExtension = ".rpt"

            Case ExportFormatType.EditableRTF
                strFileExtension = ".rtf"

                Dim rtfOptions As EditableRTFExportFormatOptions
                rtfOptions = ExportOptions.CreateEditableRTFExportFormatOptions()
                exoExportOptions.ExportFormatOptions = rtfOptions

            Case ExportFormatType.Excel
                strFileExtension = ".xls"

                Dim excelOptions As ExcelFormatOptions
                excelOptions = ExportOptions.CreateExcelFormatOptions()
                ' Column headings on the sheet tab and constant column widths.
                excelOptions.ExcelTabHasColumnHeadings = True
                excelOptions.ExcelUseConstantColumnWidth = True
                exoExportOptions.ExportFormatOptions = excelOptions

            Case ExportFormatType.ExcelRecord
                ' Same .xls extension as the Excel case; only the data-only options object
                ' differs.
                strFileExtension = ".xls"

                Dim excelRecordOptions As ExcelDataOnlyFormatOptions
                excelRecordOptions = ExportOptions.CreateDataOnlyExcelFormatOptions()
                excelRecordOptions.ExcelUseConstantColumnWidth = True
                exoExportOptions.ExportFormatOptions = excelRecordOptions

            Case ExportFormatType.ExcelWorkbook
                ' Uses the same options type as .xls, but without the column-headings setting.
                strFileExtension = ".xlsx"
                Dim excelOptions As ExcelFormatOptions
                excelOptions = ExportOptions.CreateExcelFormatOptions()
                excelOptions.ExcelUseConstantColumnWidth = True
                exoExportOptions.ExportFormatOptions = excelOptions

            Case ExportFormatType.HTML32
                strFileExtension = ".html"
                Dim htmlFormat As HTMLFormatOptions
                htmlFormat = ExportOptions.CreateHTMLFormatOptions()
                exoExportOptions.ExportFormatOptions = htmlFormat

            Case ExportFormatType.HTML40
                ' HTML 3.2 and 4.0 share extension and options type; only the ExportFormatType set
                ' earlier tells them apart.
                strFileExtension = ".html"
                Dim htmlFormat As HTMLFormatOptions
                htmlFormat = ExportOptions.CreateHTMLFormatOptions()
                exoExportOptions.ExportFormatOptions = htmlFormat

            Case ExportFormatType.NoFormat
                strFileExtension = ""


            Case ExportFormatType.PortableDocFormat
                strFileExtension = ".pdf"

                Dim pdfFormat As PdfFormatOptions
                pdfFormat = ExportOptions.CreatePdfFormatOptions()
                exoExportOptions.ExportFormatOptions = pdfFormat

            Case ExportFormatType.RichText
                strFileExtension = ".rtf"

                Dim rtfOptions As PdfRtfWordFormatOptions
                ' Rich Text and Word both use the shared PDF/RTF/Word options type, unlike
                ' Editable RTF's own options.
                rtfOptions = ExportOptions.CreatePdfRtfWordFormatOptions()
                exoExportOptions.ExportFormatOptions = rtfOptions

            Case ExportFormatType.RPTR
                strFileExtension = ".rptr"


            Case ExportFormatType.TabSeperatedText
                strFileExtension = ".txt"


            Case ExportFormatType.Text
                strFileExtension = ".txt"


            Case ExportFormatType.WordForWindows
                strFileExtension = ".doc"

                Dim wordFormat As PdfRtfWordFormatOptions
                wordFormat = ExportOptions.CreatePdfRtfWordFormatOptions()
                exoExportOptions.ExportFormatOptions = wordFormat

            Case ExportFormatType.Xml
                strFileExtension = ".xml"

                Dim xmlFormat As XmlExportFormatOptions
                xmlFormat = ExportOptions.CreateXmlExportFormatOptions()
                exoExportOptions.ExportFormatOptions = xmlFormat
        End Select

        ' Each export goes into a new randomly named subfolder of ReportExportDirectory, so
        ' repeated exports of one report do not land on the same path, while the file keeps the
        ' report's own name; e.g. Sales as PDF becomes <directory>\<random>\Sales.pdf.
        strExportFilePath = ReportExportDirectory + "\" + Path.GetRandomFileName() + "\" + strReportName + strFileExtension

        ' Create the directory if it does not exist
        If Not Directory.Exists(Path.GetDirectoryName(strExportFilePath)) Then
            ' Needed because the random subfolder does not exist yet; CreateDirectory also creates
            ' any missing parent folders.
            Directory.CreateDirectory(Path.GetDirectoryName(strExportFilePath))
        End If

        Dim dfoDiskFileDestinationOptions As DiskFileDestinationOptions
        dfoDiskFileDestinationOptions = ExportOptions.CreateDiskFileDestinationOptions()
        ' The engine writes to this exact path, including the extension chosen above.
        dfoDiskFileDestinationOptions.DiskFileName = strExportFilePath
        exoExportOptions.ExportDestinationOptions = dfoDiskFileDestinationOptions

        ' Runs on the calling thread; if Export throws, the exported-file state below is left
        ' unchanged.
        mobj_Report.Export(exoExportOptions)

        ' Recorded only after Export returns, so ExportedFilePath always names a file the engine
        ' finished writing.
        mstr_ExportedFilePath = strExportFilePath
        mbol_FileExported = True
        ' Both notifications fire on every export, so listeners can react to a new path even when
        ' FileExported was already True.
        OnPropertyChanged("FileExported")
        OnPropertyChanged("ExportedFilePath")

    End Sub
    ''' <summary>
    ''' Read-only; the list is filled once in the constructor, and only its view's sort and current
    ''' item change afterwards.
    ''' </summary>
    Public ReadOnly Property SendReportFormatTypes As WC_ObservableCollection(Of WC_NameValue)
        Get
            Return mcol_SendReportFormatTypes
        End Get
    End Property

#End Region 'Methods

End Class
