Imports M2Common.DB_1_0

''' <summary>
''' Checks a PDF before it is attached (frmAttachment, frmResolution). A PDF that opens cleanly
''' passes unchanged. One that does not is offered for repair: its pages are read leniently and
''' written to a new file beside it ("(Repaired)"), which the caller then uses; the user may also
''' keep the file as it is (the skip is logged on the attachment) or cancel.
''' </summary>
Public Class frmPromptRepairPDF

    Public Class ValidationResult
        Public Property WasCancelled As Boolean
        Public Property SkippedRepair As Boolean
        Public Property PerformedRepair As Boolean
        Public Property Filename As String
    End Class

    Private msError As String

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Shared Function ValidateFile(ByVal sPath As String) As ValidationResult
        Dim oResult As New ValidationResult With {.Filename = sPath}
        Dim sError As String = CheckPdf(sPath)
        If sError Is Nothing Then Return oResult

        Using f As New frmPromptRepairPDF
            f.lblMessage.Text = "The PDF " & IO.Path.GetFileName(sPath) & " is damaged and may not display or print correctly." &
                vbNewLine & vbNewLine & sError & vbNewLine & vbNewLine & "Repair it now?"
            Select Case f.ShowDialog()
                Case DialogResult.Yes
                    Try
                        oResult.Filename = RepairPdf(sPath)
                        oResult.PerformedRepair = True
                    Catch ex As Exception
                        MsgBox("The PDF could not be repaired." & vbNewLine & ex.Message, MsgBoxStyle.Exclamation, "PDF Repair")
                        oResult.WasCancelled = True
                    End Try
                Case DialogResult.No
                    oResult.SkippedRepair = True
                Case Else
                    oResult.WasCancelled = True
            End Select
        End Using
        Return oResult
    End Function

    ''' <summary>
    ''' Nothing when the PDF opens cleanly; otherwise what is wrong with it.
    ''' </summary>
    Private Shared Function CheckPdf(ByVal sPath As String) As String
        Try
            Using oDoc = PdfSharp.Pdf.IO.PdfReader.Open(sPath, PdfSharp.Pdf.IO.PdfDocumentOpenMode.Import)
                If oDoc.PageCount = 0 Then Return "The PDF has no pages."
            End Using
            Return Nothing
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Writes the pages that can be read into a new PDF beside the original and returns its path.
    ''' </summary>
    Private Shared Function RepairPdf(ByVal sPath As String) As String
        Dim sRepaired As String = IO.Path.Combine(IO.Path.GetDirectoryName(sPath), IO.Path.GetFileNameWithoutExtension(sPath) & " (Repaired).pdf")
        Using oSource = UglyToad.PdfPig.PdfDocument.Open(sPath, New UglyToad.PdfPig.ParsingOptions With {.UseLenientParsing = True})
            Dim oBuilder As New UglyToad.PdfPig.Writer.PdfDocumentBuilder()
            For i As Integer = 1 To oSource.NumberOfPages
                oBuilder.AddPage(oSource, i)
            Next
            IO.File.WriteAllBytes(sRepaired, oBuilder.Build())
        End Using
        Return sRepaired
    End Function

    ''' <summary>
    ''' Logs on the attachment that its damaged PDF was kept without repair.
    ''' </summary>
    Public Shared Sub AddSkipRepairLogEntry(ByVal oAttachment As AttachmentRow)
        Dim ds As M2Common.DB_1_0 = CType(oAttachment.Table.DataSet, M2Common.DB_1_0)
        Dim oLog As ResLogRow = ds.ResLog.NewResLogRow
        If Not oAttachment.IsResolutionIDNull Then oLog.ResolutionID = oAttachment.ResolutionID
        oLog.AttachmentID = oAttachment.AttachmentID
        oLog.Created = Now
        oLog.UserID = M2Common.Main.Master.CurrentUser.UserID
        oLog.Comment = "The PDF was reported damaged; it was attached without repair."
        ds.ResLog.AddResLogRow(oLog)
    End Sub
End Class
