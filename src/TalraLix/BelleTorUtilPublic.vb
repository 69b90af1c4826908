' Reads and rewrites PDF titles and checks whether a PDF can be merged.
' CanAppendPDFToMergeDocument renders every page through a merge document into memory and turns
' any failure into a result or an exception. UpdatePDFTitles keeps only PDF rows and picks each
' file's path, preferring a big-file path when that file exists. UpdatePDFTitle then rewrites the
' title through the file transaction manager, restores the original write time and refreshes the
' row's size column. Failures on single rows are swallowed so the loop continues.
Imports ceTe.BelleTor
Imports ceTe.BelleTor.Merger
Imports M2Common
Imports M2Common.DB_1_0
Imports M2Common.Util

Public Module BelleTorUtilPublic
    Public Function PDFGetTitle(sFilePath As String) As String
        Try
            ' A missing file, or any error while opening it, yields an empty title rather than an
            ' exception.
            If Not IO.File.Exists(sFilePath) Then
                Return String.Empty
            End If

            Dim oRawDoc As MergeDocument = New MergeDocument(sFilePath)
            Return oRawDoc.Title
        Catch oInEx As Exception
            Return ""
        End Try
    End Function

    Public Enum PDFAppendResult
        Success
        FailPasswordProtected
        FailUnknown
    End Enum

    ''' <summary>
    ''' The failure is classed by its message text. Only an exception containing "Invalid owner
    ''' password" maps to FailPasswordProtected, and any other maps to FailUnknown.
    ''' </summary>
    Public Function CanAppendPDFToMergeDocument(sFilePath As String) As PDFAppendResult
        Try
            CanAppendPDFToMergeDocument(sFilePath, True)
        Catch oInEx As Exception
            If oInEx.Message.Contains("Invalid owner password") Then
                Return PDFAppendResult.FailPasswordProtected
            Else
                Return PDFAppendResult.FailUnknown
            End If
        End Try
        Return PDFAppendResult.Success
    End Function

    Public Function CanAppendPDFToMergeDocument(sFilePath As String, fThrowError As Boolean) As Boolean
        Dim ceTe_PDF As PdfDocument = Nothing
        Dim mergedDocument As MergeDocument = Nothing
        Dim oStream As IO.MemoryStream = New IO.MemoryStream

        Try
            ' Files that reject this fixed password throw here, and the enum overload recognizes
            ' that case by its message.
            ceTe_PDF = New PdfDocument(sFilePath, "IntentionallyWrongPassword")

            Dim oTimer As New Stopwatch
            oTimer.Start()
            ' Each page is merged and drawn on its own. Rewinding the stream makes each page
            ' overwrite the previous output, so memory stays near the size of the largest single
            ' page.
            For pageNumber As Integer = 1 To ceTe_PDF.Pages.Count
                mergedDocument = New MergeDocument(ceTe_PDF, pageNumber, 1, PacketGenerator.MergeOptions)
                mergedDocument.Draw(oStream)
                oStream.Position = 0
                mergedDocument = Nothing
            Next pageNumber
            oTimer.Stop()
            ' The 30-second limit covers all pages together. Exceeding it is treated like any
            ' other failure: it is rethrown or returns False.
            If oTimer.Elapsed.TotalSeconds > 30 Then
                Throw New Exception("PDF took " & oTimer.Elapsed.TotalSeconds.ToString & " seconds to embed in the packet. This may indicate that the document is corrupt.")
            End If
            Return True
        Catch oInEx As Exception
            ' With fThrowError False, errors fall through to the Return False at the end.
            If fThrowError Then
                Throw oInEx
            End If
        Finally
            If Not ceTe_PDF Is Nothing Then
                ceTe_PDF = Nothing
            End If

            If Not mergedDocument Is Nothing Then
                mergedDocument = Nothing
            End If
            oStream.Dispose()
            oStream = Nothing
        End Try

        Return False
    End Function

    Public Function GetTitleFromPDF(oItem As IWithFile, iFileType As DataFileType) As String
        If oItem Is Nothing Then Return String.Empty
        ' The format check ignores case. Non-PDF items return an empty title without touching the
        ' file.
        If Not EqualsIgnoreCase(oItem.GetFileFormat(iFileType), "pdf") Then Return String.Empty

        Return PDFGetTitle(oItem.GetFilePath(iFileType, True))
    End Function

    ''' <summary>
    ''' For attachments the big-file delegate is optional, but the snapshot overload below requires
    ''' one.
    ''' </summary>
    Public Sub UpdatePDFTitles(oTable As IEnumerable(Of AttachmentRow), oFTM As FileTransactionManager, Optional oBigFilePath As Func(Of Long, Long, String) = Nothing)
        UpdatePDFTitles(Of AttachmentRow)(oTable, DataFileType.Attachment, oFTM, oBigFilePath)
    End Sub

    Public Sub UpdatePDFTitles(oTable As IEnumerable(Of SnapshotRow), oFTM As FileTransactionManager, oBigFilePath As Func(Of Long, Long, String))
        UpdatePDFTitles(Of SnapshotRow)(oTable, DataFileType.Snapshot, oFTM, oBigFilePath)
    End Sub

    Private Sub UpdatePDFTitles(Of DBRow As {IWithFile, ITitledItem})(oTable As IEnumerable(Of DBRow), iType As DataFileType, oFTM As FileTransactionManager, oBigFilePath As Func(Of Long, Long, String))
        If Not oTable Is Nothing Then
            For Each oRow In oTable
                Try
                    If Not EqualsAnyIgnoreCase(oRow.GetFileFormat(iType), "pdf") Then
                        Continue For
                    End If

                    ' The delegate gets the file type as an integer plus the row ID. If that path
                    ' exists, it takes priority over the row's own path.
                    If Not oBigFilePath Is Nothing AndAlso System.IO.File.Exists(oBigFilePath(CInt(iType), oRow.ID)) Then
                        UpdatePDFTitle(oRow, oBigFilePath(CInt(iType), oRow.ID), iType, oFTM)
                        Continue For
                    End If

                    UpdatePDFTitle(oRow, oRow.GetFilePath(iType, False), iType, oFTM)
                Catch oIgnoreEx As Exception

                End Try
            Next
        End If
    End Sub

    Private Sub UpdatePDFTitle(oRow As ITitledItem, sFilePath As String, iDataFileType As DataFileType, oFTM As FileTransactionManager)
        Try
            If Empty(sFilePath) Then
                Exit Sub
            End If

            ' For example, a missing "minutes.pdf" is retried as "minutes". Only the last
            ' extension is removed.
            If Not System.IO.File.Exists(sFilePath) AndAlso sFilePath.Contains(".") Then
                'Acrobat Distill likes adding pdf to the name
                sFilePath = sFilePath.Substring(0, sFilePath.LastIndexOf("."))
            End If

            Dim oDoc As MergeDocument = New MergeDocument(sFilePath)

            ' The file is rewritten only when its title differs from the row's title, so matching
            ' files keep their bytes and timestamps.
            If oDoc.Title <> oRow.GetTitle(iDataFileType, True) Then
                BelleTorUtil.InitLicense() 'Every document we fix will probably end up touched.

                ' The write time is captured before the rewrite and restored after the move, so
                ' the title change does not look like a content change.
                Dim oTimestamp As DateTime = System.IO.File.GetLastWriteTime(sFilePath)
                Dim sNewName As String = oFTM.GetTempTransactionFile() & "_TitleRename"

                oDoc.Title = oRow.GetTitle(iDataFileType, True)
                oDoc.Draw(sNewName)
                ' The new file is drawn to a temp name first and then moved over the original, so
                ' a failed draw leaves the original in place.
                oFTM.PerformMove(sNewName, sFilePath)
                System.IO.File.SetLastWriteTime(sFilePath, oTimestamp)
                ' The rewrite changes the file's length, so the stored size is refreshed.
                TryUpdateFileSize(oRow, sFilePath, iDataFileType)
            End If
        Catch oInEx As Exception
            ' Any failure is wrapped with the attempted path. UpdatePDFTitles catches and ignores
            ' it per row.
            Throw New PDFTitleUpdateException(sFilePath, oInEx)
        End Try
    End Sub

    Private Sub TryUpdateFileSize(oRow As ITitledItem, sPath As String, iDataFileType As DataFileType)
        Dim sSizeField As String = Nothing
        ' Only sSizeField is read afterward. If it stays empty, no size is written.
        TypedDataSetUtil.DataFileFieldNames(iDataFileType, Nothing, Nothing, Nothing, Nothing, sSizeField)

        If oRow IsNot Nothing AndAlso Not Empty(sSizeField) AndAlso IO.File.Exists(sPath) Then
            Try
                ' This works only when the row really is a DataRow. Otherwise the cast throws and
                ' the size is quietly left unchanged.
                Dim oDataRow As DataRow = DirectCast(oRow, DataRow)
                If oDataRow.Table.Columns.Contains(sSizeField) Then
                    oDataRow(sSizeField) = New IO.FileInfo(sPath).Length
                End If
            Catch oInEx As Exception
                sSizeField = Nothing
            End Try
        End If
    End Sub
End Module

''' <summary>
''' The message combines the attempted path with the inner exception's message, and the inner
''' exception is kept.
''' </summary>
Public Class PDFTitleUpdateException
    Inherits Exception
    Public Sub New(sAttemptedFile As String, oInExcept As Exception)
        MyBase.New("The updating of the PDF Title failed for : " & Util.Ne(sAttemptedFile, "") & " - " & oInExcept.Message, oInExcept)
    End Sub
End Class
