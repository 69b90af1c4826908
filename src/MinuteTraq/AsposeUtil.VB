Option Compare Text
Imports Aspose.Words.Saving
Imports System.IO
Imports System.Text
Imports Aspose.Words
Imports Aspose.Words.Tables
Imports MinuteTraq.MTCUtil
Imports M2Common
Partial Module AsposeUtil
    Public Class ReplacementText
        Sub New(ByVal sText As String)
            Text = sText
        End Sub
        Public Text As String
    End Class

    Public Sub InitLicenses()
        Dim lic As New Global.Aspose.Words.License()
        lic.SetLicense("Aspose.Total.lic")

        Dim lici As New Global.Aspose.Pdf.License()
        lici.SetLicense("Aspose.Total.lic")

        Dim licPDFKit As New Global.Aspose.Pdf.Kit.License()
        licPDFKit.SetLicense("Aspose.Total.lic")

        Dim licAsposeNetwork As New Global.Aspose.Network.License
        licAsposeNetwork.SetLicense("Aspose.Total.lic")
    End Sub

    Public Function OpenDocument(ByVal aBLOB() As Byte) As Aspose.Words.Document
        Dim aMemoryStream As New IO.MemoryStream(aBLOB)
        Try
            Dim oFF As Aspose.Words.FileFormatInfo = Aspose.Words.FileFormatUtil.DetectFileFormat(aMemoryStream)
            Select Case oFF.LoadFormat
                Case LoadFormat.Unknown
                    Dim sText As String = System.Text.Encoding.ASCII.GetString(aBLOB)
                    Dim oDoc As New Aspose.Words.Document()
                    Dim oSubBuilder As New DocumentBuilder(oDoc)
                    oSubBuilder.Write(sText)
                    Return oDoc
                Case Else
                    Dim oLO As New Aspose.Words.LoadOptions(oFF.LoadFormat, String.Empty, String.Empty)
                    Return New Aspose.Words.Document(aMemoryStream, oLO)
            End Select
        Finally
            aMemoryStream.Close()
            aMemoryStream = Nothing
        End Try
    End Function
    Public Function OpenDocument(ByVal Path As String) As Aspose.Words.Document
        Dim format As LoadFormat = Aspose.Words.FileFormatUtil.DetectFileFormat(Path).LoadFormat
        Select Case format
            Case LoadFormat.Unknown
                Dim sText As String = System.Text.Encoding.ASCII.GetString(M2Common.Util.ReadBinaryFile(Path))
                Dim oDoc As New Aspose.Words.Document()
                Dim oSubBuilder As New DocumentBuilder(oDoc)
                oSubBuilder.Write(sText)
                Return oDoc
            Case Else
                Dim oLO As New Aspose.Words.LoadOptions(format, String.Empty, String.Empty)
                Return New Aspose.Words.Document(Path, oLO)
        End Select
    End Function
    Public Sub InsertDocument(ByVal oDestinationNode As Aspose.Words.Node, ByVal aBLOBToInsert() As Byte, Optional ByVal StyleName As String = Nothing)
        InsertDocument(oDestinationNode, OpenDocument(aBLOBToInsert), StyleName)
    End Sub
    Public Sub InsertDocument(ByVal oDestinationNode As Aspose.Words.Node, ByVal sPathToInsert As String, Optional ByVal StyleName As String = Nothing)
        InsertDocument(oDestinationNode, OpenDocument(sPathToInsert), StyleName)
    End Sub
    ''' <summary>
    ''' Puts the body content of every section of oDocToInsert after oDestinationNode, in order and
    ''' keeping its formatting; with a StyleName, the inserted paragraphs take that style.
    ''' </summary>
    Public Sub InsertDocument(ByVal oDestinationNode As Aspose.Words.Node, ByVal oDocToInsert As Aspose.Words.Document, Optional ByVal StyleName As String = Nothing)
        Dim destinationParent As Aspose.Words.CompositeNode = oDestinationNode.ParentNode
        Dim nodeImporter As New Aspose.Words.NodeImporter(oDocToInsert, oDestinationNode.Document, Aspose.Words.ImportFormatMode.KeepSourceFormatting)

        For Each section As Aspose.Words.Section In oDocToInsert.Sections
            For Each sourceNode As Aspose.Words.Node In section.Body
                ' The empty paragraph that closes a section is left out, as in ConvertToRTF.
                If sourceNode.NodeType.Equals(Aspose.Words.NodeType.Paragraph) AndAlso DirectCast(sourceNode, Aspose.Words.Paragraph).IsEndOfSection AndAlso (Not sourceNode.HasChildNodes) Then Continue For
                Dim newNode As Aspose.Words.Node = nodeImporter.ImportNode(sourceNode, True)
                If Not Util.Empty(StyleName) AndAlso newNode.NodeType.Equals(Aspose.Words.NodeType.Paragraph) Then
                    DirectCast(newNode, Aspose.Words.Paragraph).ParagraphFormat.StyleName = StyleName
                End If
                destinationParent.InsertAfter(newNode, oDestinationNode)
                oDestinationNode = newNode
            Next
        Next
    End Sub

    Public Function CanAsposeConvertToPDF(ByVal SourcePath As String) As Boolean
        Dim ext As String = M2Common.Util.GetFileFormat(SourcePath).ToLower
        If ext = "rtf" OrElse _
                ext = "doc" OrElse _
                    ext = "docx" Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Function SaveToPDF(ByVal SourcePath As String, ByVal Replace As Boolean) As String
        Dim sNewPath As String = IO.Path.ChangeExtension(SourcePath, ".pdf")
        SaveToPDF(SourcePath, sNewPath)
        If Replace Then IO.File.Delete(SourcePath)
        Return sNewPath
    End Function
    Public Sub SaveToPDF(ByVal SourcePath As String, ByVal DestinationPath As String)
        If Not IO.File.Exists(SourcePath) OrElse Not IO.File.Exists(DestinationPath) OrElse (IO.File.GetLastWriteTime(DestinationPath) < IO.File.GetLastWriteTime(SourcePath)) Then
            Dim oDoc As New Aspose.Words.Document(SourcePath)
            SaveToPDF(oDoc, DestinationPath)
        End If
    End Sub
    Public Sub SaveToPDF(ByVal Document As Aspose.Words.Document, ByVal Path As String)
        Document.Save(Path, Aspose.Words.SaveFormat.Pdf)
    End Sub

    Public Function ConvertToRTF(ByVal Path As String, Optional ByVal oLargeFileReplacementText As ReplacementText = Nothing) As String
        Dim OutputTempFile As String = Nothing
        Try
            OutputTempFile = Data.CreateTempFile
            ConvertToRTF(Path, OutputTempFile, oLargeFileReplacementText)
            Return Util.ReadTextFile(OutputTempFile)
        Finally
            Util.DeleteFile(OutputTempFile)
        End Try
    End Function
    Public Sub ConvertToRTF(ByVal Path As String, ByVal Destination As String, Optional ByVal oLargeFileReplacementText As ReplacementText = Nothing, Optional ByVal PageLimit As Integer = 0, Optional PageCutOffWarningMessage As String = Nothing)
        Try
            Dim oSourceDoc As Aspose.Words.Document = New Aspose.Words.Document(Path)
            Dim iPageCount As Integer = -1
            Try
                iPageCount = oSourceDoc.PageCount
            Catch ex As Exception
                'Can't get page count for some docs .. so just read it all and hope for the best.
            End Try
            If oSourceDoc.TrackRevisions Then
                oSourceDoc.Save(Destination, Aspose.Words.SaveFormat.Rtf)
            ElseIf iPageCount < 0 Then
                oSourceDoc.Save(Destination, Aspose.Words.SaveFormat.Rtf)
            ElseIf PageLimit > 0 AndAlso iPageCount > PageLimit Then
                'Instead of trying to read hundreds of pages, try to read smaller chunks.
                Dim destDoc As New Aspose.Words.Document
                Dim lCount As Object = 0
                Dim destNode As Aspose.Words.Node = destDoc.FirstSection.Body.Paragraphs(0)
                Dim destinationParent As Aspose.Words.CompositeNode = destNode.ParentNode
                Dim nodeImporter As New Aspose.Words.NodeImporter(oSourceDoc, destNode.Document, Aspose.Words.ImportFormatMode.KeepSourceFormatting)

                For Each section As Aspose.Words.Section In oSourceDoc.Sections
                    If lCount >= PageLimit Then Exit For
                    For Each sourceNode As Aspose.Words.Node In section.Body
                        If lCount >= PageLimit Then Exit For
                        If sourceNode.NodeType.Equals(Aspose.Words.NodeType.Paragraph) AndAlso DirectCast(sourceNode, Aspose.Words.Paragraph).IsEndOfSection AndAlso (Not sourceNode.HasChildNodes) Then
                            'Do Nothing ... excessively empty paragraphs of this nature can cause massive issues.
                        Else
                            Dim newNode As Aspose.Words.Node = nodeImporter.ImportNode(sourceNode, True)
                            destinationParent.InsertAfter(newNode, destNode)
                            destNode = newNode
                            destDoc.UpdatePageLayout()
                            lCount = destDoc.PageCount
                        End If
                    Next
                Next
                If Not Util.Empty(PageCutOffWarningMessage) Then
                    Dim oSub As New Aspose.Words.DocumentBuilder(destDoc)
                    oSub.MoveToDocumentEnd()
                    oSub.InsertParagraph()
                    oSub.Writeln()
                    oSub.Writeln()
                    oSub.Writeln(New String("*"c, PageCutOffWarningMessage.Length))
                    oSub.Writeln(PageCutOffWarningMessage)
                    oSub.Writeln(New String("*"c, PageCutOffWarningMessage.Length))
                End If
                destDoc.Save(Destination, Aspose.Words.SaveFormat.Rtf)
            Else
                oSourceDoc.Save(Destination, Aspose.Words.SaveFormat.Rtf)
            End If
        Catch ex As System.OutOfMemoryException
            If oLargeFileReplacementText Is Nothing Then Throw ex
            System.IO.File.WriteAllText(Destination, MTCUtil.StandardUtil.TextToRTF(oLargeFileReplacementText.Text))
        End Try
    End Sub

    Public Function ConvertToHTML(ByVal FileData() As Byte) As String
        Dim oMS As New System.IO.MemoryStream(FileData, False)
        Return ConvertToHTML(New Aspose.Words.Document(oMS))
    End Function
    Public Function ConvertToHTML(ByVal Path As String) As String
        Return ConvertToHTML(New Aspose.Words.Document(Path))
    End Function
    Public Function ConvertToHTML(ByVal Doc As Aspose.Words.Document) As String
        Dim sTempFile As String = Data.CreateTempFile(".html", "ConvertToHTML")
        Doc.Save(sTempFile, Aspose.Words.SaveFormat.Html)
        Dim sHTML As String = M2Common.Util.ReadTextFile(sTempFile)
        System.IO.File.Delete(sTempFile)
        Return sHTML
    End Function

    Public Sub ConvertToDoc(ByVal sDocxPath As String, ByVal sDestPath As String)
        Dim oAsposeDoc As New Aspose.Words.Document(sDocxPath)
        oAsposeDoc.Save(sDestPath, Aspose.Words.SaveFormat.Doc)
    End Sub
End Module
