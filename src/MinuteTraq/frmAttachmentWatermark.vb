Imports M2Common.DB_1_0
Imports UglyToad.PdfPig
Imports UglyToad.PdfPig.Writer
Imports UglyToad.PdfPig.Fonts.Standard14Fonts
Imports UglyToad.PdfPig.Core

''' <summary>
''' Watermarks an attachment (frmAttachment's Watermark link): asks for the text and its size,
''' and writes a PDF copy of the document with the text across the middle of every page. A
''' document that is not a PDF is converted first. ShowForm returns the new PDF's path, or an
''' empty string when cancelled.
''' </summary>
Public Class frmAttachmentWatermark

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Shared Function ShowForm(ByVal sPath As String, ByVal oAttachment As AttachmentRow) As String
        If M2Common.Util.Empty(sPath) OrElse Not IO.File.Exists(sPath) Then
            MsgBox("There is no document to watermark.", MsgBoxStyle.Exclamation, "Watermark")
            Return String.Empty
        End If
        Using f As New frmAttachmentWatermark
            If oAttachment IsNot Nothing AndAlso Not oAttachment.IsTitleNull Then f.Text = "Watermark - " & oAttachment.Title
            If f.ShowDialog() <> DialogResult.OK Then Return String.Empty
            Try
                Dim sPdf As String = sPath
                If Not IO.Path.GetExtension(sPath).Equals(".pdf", StringComparison.OrdinalIgnoreCase) Then sPdf = Main.App.PDFPrintManager.ConvertToPDF(sPath)
                Dim sTarget As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetFileNameWithoutExtension(sPath) & " (Watermarked).pdf")
                AddWatermark(sPdf, sTarget, f.txtText.Text.Trim(), CDbl(f.numSize.Value))
                Return sTarget
            Catch ex As Exception
                ExUtil.ExBox(ex, MsgBoxStyle.Exclamation, "Error Adding Watermark")
                Return String.Empty
            End Try
        End Using
    End Function

    ''' <summary>
    ''' Copies the PDF's pages with the text centred on each one, in grey.
    ''' </summary>
    Public Shared Sub AddWatermark(ByVal sSource As String, ByVal sTarget As String, ByVal sText As String, ByVal dSize As Double)
        Using oSource As PdfDocument = PdfDocument.Open(sSource)
            Dim oBuilder As New PdfDocumentBuilder()
            Dim oFont = oBuilder.AddStandard14Font(Standard14Font.HelveticaBold)
            For i As Integer = 1 To oSource.NumberOfPages
                Dim oPage As PdfPageBuilder = oBuilder.AddPage(oSource, i)
                Dim dWidth As Double = oSource.GetPage(i).Width
                Dim dHeight As Double = oSource.GetPage(i).Height
                Dim dTextWidth As Double = sText.Length * dSize * 0.6
                oPage.SetTextAndFillColor(170, 170, 170)
                oPage.AddText(sText, dSize, New PdfPoint(Math.Max(0, (dWidth - dTextWidth) / 2), dHeight / 2), oFont)
            Next
            IO.File.WriteAllBytes(sTarget, oBuilder.Build())
        End Using
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOK.Click
        If txtText.Text.Trim().Length = 0 Then
            MsgBox("Please enter the watermark text.", MsgBoxStyle.Exclamation, Text)
            Return
        End If
        DialogResult = DialogResult.OK
        Close()
    End Sub
End Class
