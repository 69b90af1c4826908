' Models conversion of a source file to a PDF destination and wraps a failure together with a
' batch of such tasks. Each BatchTask fixes its paths at construction and later gets a print job
' row through SetJob. Its Successful and Processed properties read that row.
Option Compare Text
Option Strict On
Option Explicit On
Imports System.Collections.Generic
Imports PresentationData = MinuteTraq.PresentationData
Imports MinuteTraq.Win.BaseForms
Imports MinutetraqDataClient
Imports System.Data.SqlClient

Namespace PDFPrinting

    Public Class BatchTask
        Public OriginalPath, DestinationPath As String
        Private moJob As PrintJobData.PrintJobRow
        Public Sub New(ByVal Path As String)
            Me.New(Path, CreateDestinationPath(Path))
        End Sub

        Public Sub New(ByVal Path As String, ByVal DestPath As String)
            ' A missing or empty destination falls back to the derived PDF path. Under Option
            ' Compare Text this equality ignores case, so "A.PDF" and "a.pdf" count as the same
            ' path.
            If DestPath Is Nothing OrElse DestPath.Length = 0 Then DestPath = CreateDestinationPath(Path)
            If Path = DestPath Then
                Throw New Exception("The Source and Destination Paths must be different.")
            End If
            Me.OriginalPath = Path
            Me.DestinationPath = DestPath
        End Sub

        Public Shared Function CreateDestinationPath(ByVal Path As String) As String
            Dim sRes As String
            ' "report.doc" becomes "report.pdf"; a source already named "report.pdf" would match
            ' itself, so it becomes "report (Converted).pdf".
            sRes = IO.Path.ChangeExtension(Path, ".pdf")
            If Path = sRes Then
                sRes = sRes.Replace(".pdf", " (Converted).pdf")
            End If
            Return sRes
        End Function

        Public ReadOnly Property Job() As PrintJobData.PrintJobRow
            Get
                Return moJob
            End Get
        End Property

        Protected Friend Sub SetJob(ByVal oJob As PrintJobData.PrintJobRow)
            moJob = oJob
        End Sub

        ReadOnly Property Successful() As Boolean
            Get
                ' Before any job is attached, the task counts as successful.
                If Job Is Nothing Then Return True
                Return Job.Successful
            End Get
        End Property

        ReadOnly Property Processed() As Boolean
            Get
                ' True only after a job is attached, has succeeded and is marked processed.
                Return Successful AndAlso Job IsNot Nothing AndAlso Job.IsProcessed
            End Get
        End Property
    End Class

    Public Class BatchTaskException
        Inherits Exception
        Private moBatchTasks As List(Of BatchTask)
        Public Sub New(ByVal oBatchTasks As List(Of BatchTask), ByVal oInExcept As Exception)
            MyBase.New("", oInExcept)
            moBatchTasks = oBatchTasks
        End Sub

        Public Overrides ReadOnly Property Message() As String
            Get
                ' The base message is left empty, so the wrapped exception's message is reported
                ' instead.
                Return MyBase.InnerException.Message
            End Get
        End Property

        Public ReadOnly Property BatchTasks() As List(Of BatchTask)
            Get
                Return moBatchTasks
            End Get
        End Property
    End Class
End Namespace
