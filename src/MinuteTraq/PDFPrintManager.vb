Imports System.IO
Imports MinuteTraq.PDFPrinting

''' <summary>
''' The PDF inbox of the main window. It keeps the print jobs (PrintJobs, saved as XML in its
''' folder), converts documents to PDF for the generators (BatchConvert, ConvertToPDF: Word
''' documents through the document library, PDFs copied), and, while the MinuteTraq PDF printer
''' is installed and the monitor runs, takes each PDF the printer drops into the folder's Inbox
''' as a new job.
''' </summary>
Public Class PDFPrintManager
    Implements IDisposable

    Private ReadOnly msFolder As String
    Private ReadOnly moData As New PrintJobData
    Private ReadOnly moCDI As New CDI
    Private WithEvents moWatcher As FileSystemWatcher
    Private mfBatching As Boolean
    Private mfReceiving As Boolean

    Public Event StatusChanged(ByVal oJob As PrintJobData.PrintJobRow)
    Public Event JobReceivedPage(ByVal oJob As PrintJobData.PrintJobRow)
    Public Event JobFinished(ByVal oJob As PrintJobData.PrintJobRow)

    Public Sub New(ByVal sFolder As String)
        msFolder = sFolder
        Directory.CreateDirectory(msFolder)
    End Sub

    Public ReadOnly Property CDI() As CDI
        Get
            Return moCDI
        End Get
    End Property

    Public ReadOnly Property PrintJobs() As PrintJobData.PrintJobDataTable
        Get
            Return moData.PrintJob
        End Get
    End Property

    Private ReadOnly Property JobDataPath() As String
        Get
            Return Path.Combine(msFolder, "PrintJobs.xml")
        End Get
    End Property

    Private ReadOnly Property InboxFolder() As String
        Get
            Return Path.Combine(msFolder, "Inbox")
        End Get
    End Property

#Region "Job data"
    Public Sub LoadJobData()
        moData.PrintJob.Clear()
        If File.Exists(JobDataPath) Then moData.ReadXml(JobDataPath, XmlReadMode.IgnoreSchema)
        moData.AcceptChanges()
    End Sub

    Public Sub SaveJobData()
        moData.AcceptChanges()
        moData.WriteXml(JobDataPath, XmlWriteMode.WriteSchema)
    End Sub

    ''' <summary>
    ''' Drops the jobs created more than iDays days ago, and with fDeleteFiles their PDFs too.
    ''' </summary>
    Public Sub CleanJobData(ByVal iDays As Integer, ByVal fDeleteFiles As Boolean)
        Dim dLimit As Date = Date.Now.AddDays(-iDays)
        For Each oJob As PrintJobData.PrintJobRow In PrintJobs.Where(Function(j) j.Created < dLimit).ToList()
            If fDeleteFiles AndAlso oJob.Path.Length > 0 Then
                Try
                    If File.Exists(oJob.Path) Then File.Delete(oJob.Path)
                Catch ex As IOException
                    ' A file still open elsewhere stays; its job goes.
                End Try
            End If
            oJob.Delete()
        Next
        moData.AcceptChanges()
    End Sub

    ''' <summary>
    ''' The job whose PDF has the given name (without its extension).
    ''' </summary>
    Public Function GetJob(ByVal sFileName As String) As PrintJobData.PrintJobRow
        Return PrintJobs.FirstOrDefault(Function(j) j.Path.Length > 0 AndAlso String.Compare(Path.GetFileNameWithoutExtension(j.Path), sFileName, True) = 0)
    End Function

    ''' <summary>
    ''' Marks the job as used; with a destination, its PDF is moved there first.
    ''' </summary>
    Public Sub ProcessJob(ByVal oJob As PrintJobData.PrintJobRow, ByVal sDestinationPath As String)
        If Not String.IsNullOrEmpty(sDestinationPath) AndAlso File.Exists(oJob.Path) Then
            File.Move(oJob.Path, sDestinationPath)
            oJob.Path = sDestinationPath
        End If
        oJob.Processed = Date.Now
        SaveJobData()
        RaiseEvent StatusChanged(oJob)
    End Sub
#End Region

#Region "Printer"
    Public ReadOnly Property IsPrinterInstalled() As Boolean
        Get
            Return moCDI.IsInstalled
        End Get
    End Property

    Public Sub InstallPrinter(ByVal iTimeout As Integer)
        Throw New NotSupportedException("The " & CDI.PrinterName & " printer driver is a Windows printer driver; it cannot be installed on this system.")
    End Sub

    Public Sub UninstallPrinter(ByVal iTimeout As Integer)
        If Not IsPrinterInstalled Then Return
        Throw New NotSupportedException("The " & CDI.PrinterName & " printer can only be removed with the system's printer settings.")
    End Sub

    Public ReadOnly Property IsMonitoring() As Boolean
        Get
            Return moWatcher IsNot Nothing AndAlso moWatcher.EnableRaisingEvents
        End Get
    End Property

    ''' <summary>
    ''' Starts taking the PDFs the printer writes to the Inbox folder as jobs.
    ''' </summary>
    Public Sub StartMonitor()
        If Not IsPrinterInstalled Then Throw New Exception("The " & CDI.PrinterName & " printer is not installed.")
        Directory.CreateDirectory(InboxFolder)
        If moWatcher Is Nothing Then moWatcher = New FileSystemWatcher(InboxFolder, "*.pdf")
        moWatcher.EnableRaisingEvents = True
        RaiseEvent StatusChanged(Nothing)
    End Sub

    Public Sub StopMonitor()
        If moWatcher IsNot Nothing Then moWatcher.EnableRaisingEvents = False
        RaiseEvent StatusChanged(Nothing)
    End Sub

    Public ReadOnly Property Status() As PrintManagerStaus
        Get
            If mfBatching Then Return PrintManagerStaus.Batching
            If Not IsPrinterInstalled Then Return PrintManagerStaus.NotInstalled
            If Not IsMonitoring Then Return PrintManagerStaus.Disabled
            If mfReceiving Then Return PrintManagerStaus.Receiving
            Return PrintManagerStaus.Waiting
        End Get
    End Property

    Public Function IsBatching() As Boolean
        Return mfBatching
    End Function

    Private Sub moWatcher_Created(ByVal sender As Object, ByVal e As FileSystemEventArgs) Handles moWatcher.Created
        mfReceiving = True
        Dim oJob As PrintJobData.PrintJobRow = NewJob(PrintJobType.Manual, Path.GetFileNameWithoutExtension(e.FullPath), e.FullPath)
        RaiseEvent JobReceivedPage(oJob)
        ' The driver is done when the file can be opened for reading.
        For i As Integer = 1 To 50
            Try
                Using File.Open(e.FullPath, FileMode.Open, FileAccess.Read, FileShare.None)
                End Using
                Exit For
            Catch ex As IOException
                Threading.Thread.Sleep(200)
            End Try
        Next
        FinishJob(oJob, e.FullPath, Nothing)
        mfReceiving = False
        RaiseEvent JobFinished(oJob)
    End Sub
#End Region

#Region "Conversion"
    ''' <summary>
    ''' Converts each task's document to PDF at its destination; every task gets its job. A
    ''' failed task does not stop the others; afterwards a BatchTaskException names them.
    ''' </summary>
    Public Sub BatchConvert(ByVal oTasks As List(Of BatchTask), Optional ByVal fWait As Boolean = True)
        Dim oFirstError As Exception = Nothing
        mfBatching = True
        RaiseEvent StatusChanged(Nothing)
        Try
            For Each oTask As BatchTask In oTasks
                Dim oJob As PrintJobData.PrintJobRow = NewJob(PrintJobType.Batch, Path.GetFileNameWithoutExtension(oTask.OriginalPath), oTask.OriginalPath)
                oTask.SetJob(oJob)
                Try
                    ConvertFile(oTask.OriginalPath, oTask.DestinationPath)
                    FinishJob(oJob, oTask.DestinationPath, Nothing)
                Catch ex As Exception
                    FinishJob(oJob, oTask.DestinationPath, ex)
                    If oFirstError Is Nothing Then oFirstError = ex
                End Try
                RaiseEvent JobFinished(oJob)
            Next
        Finally
            mfBatching = False
            SaveJobData()
            RaiseEvent StatusChanged(Nothing)
        End Try
        If oFirstError IsNot Nothing Then Throw New BatchTaskException(oTasks, oFirstError)
    End Sub

    ''' <summary>
    ''' Converts one document to a PDF beside it and returns the PDF's path.
    ''' </summary>
    Public Function ConvertToPDF(ByVal sPath As String) As String
        Dim oTask As New BatchTask(sPath)
        BatchConvert(New List(Of BatchTask) From {oTask})
        Return oTask.DestinationPath
    End Function

    ''' <summary>
    ''' True for the formats (file extensions, with or without the dot) that can be converted to PDF.
    ''' </summary>
    Public Shared Function CanConvert(ByVal sFormat As String) As Boolean
        Select Case If(sFormat, String.Empty).TrimStart("."c).ToLowerInvariant()
            Case "pdf", "doc", "docx", "docm", "dot", "dotx", "rtf", "htm", "html", "txt"
                Return True
            Case Else
                Return False
        End Select
    End Function

    Private Shared Sub ConvertFile(ByVal sSource As String, ByVal sDestination As String)
        If Not File.Exists(sSource) Then Throw New FileNotFoundException("The document to convert was not found.", sSource)
        Dim sExtension As String = Path.GetExtension(sSource)
        If Not CanConvert(sExtension) Then Throw New NotSupportedException("Documents of type " & sExtension & " cannot be converted to PDF.")
        If sExtension.Equals(".pdf", StringComparison.OrdinalIgnoreCase) Then
            File.Copy(sSource, sDestination, True)
        Else
            Dim oDoc As New Aspose.Words.Document(sSource)
            oDoc.Save(sDestination, Aspose.Words.SaveFormat.Pdf)
        End If
    End Sub

    Private Function NewJob(ByVal iType As PrintJobType, ByVal sTitle As String, ByVal sSource As String) As PrintJobData.PrintJobRow
        Dim oJob As PrintJobData.PrintJobRow = PrintJobs.NewPrintJobRow()
        oJob.JobGUID = Guid.NewGuid().ToString()
        oJob.JobType = iType
        oJob.Created = Date.Now
        oJob.Title = sTitle
        oJob.SourcePath = sSource
        PrintJobs.AddPrintJobRow(oJob)
        Return oJob
    End Function

    Private Shared Sub FinishJob(ByVal oJob As PrintJobData.PrintJobRow, ByVal sPdf As String, ByVal ex As Exception)
        oJob.Finished = Date.Now
        oJob.Path = sPdf
        oJob.Successful = ex Is Nothing AndAlso File.Exists(sPdf)
        If ex IsNot Nothing Then oJob.ErrorMessage = ex.Message
        If oJob.Successful Then
            oJob.FileSize = New FileInfo(sPdf).Length
            Try
                oJob.PageCount = PdfSharp.Pdf.IO.PdfReader.Open(sPdf, PdfSharp.Pdf.IO.PdfDocumentOpenMode.InformationOnly).PageCount
            Catch exCount As Exception
                oJob.PageCount = 0
            End Try
        End If
    End Sub
#End Region

    Public Sub Dispose() Implements IDisposable.Dispose
        If moWatcher IsNot Nothing Then
            moWatcher.EnableRaisingEvents = False
            moWatcher.Dispose()
            moWatcher = Nothing
        End If
    End Sub
End Class
