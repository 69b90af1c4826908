' Checks the download and upload helpers using in-memory streams and a temporary file. A token's
' format decides the content type, and a local file is opened only when its stream is first read.
' Progress fractions depend on whether a stream is given, and an ICDNUrlProvider turns direct
' media addresses into CDN ones.
Imports System.IO
Imports NUnit.Framework
Imports MinuteTraqMisc.Enums

''' <summary>
''' Downloads and uploads: the stream handed out with its type, the progress shown while a file
''' moves, and media addresses on a content delivery network.
''' </summary>
<TestFixture>
Public Class TransferTests

    <Test>
    Public Sub ADownloadFromATokenCarriesItsContentType()
        ' The upper-case "TXT" still maps to text/plain, while an unknown format such as xlsx
        ' falls back to application/octet-stream.
        Dim token As New FileToken(DataFileType.Attachment) With {.Format = "TXT"}
        token.SetData(New MemoryStream(M2Common.Util.StringToFileData("Exhibit")))

        Dim download As New DownloadStreamDataModel(token, "exhibit.txt", Nothing)

        Assert.AreEqual("text/plain", download.ContentType)
        Assert.AreEqual("Exhibit", TestHelper.GetTextFromStream(download.Stream))
        token.Format = "xlsx"
        Assert.AreEqual("application/octet-stream", New DownloadStreamDataModel(token, "sheet", Nothing).ContentType)
    End Sub

    <Test>
    Public Sub ALocalFileIsOpenedOnlyWhenRead()
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid.ToString("N") & ".rtf")
        ' The model is made before the file exists, so the path is opened only when Stream is
        ' first read, and later reads return that same stream.
        Dim download As New DownloadStreamDataModel(path)
        Try
            File.WriteAllText(path, "{\rtf1}")

            Assert.AreEqual("rtf", download.Format)
            Assert.AreEqual(IO.Path.GetFileName(path), download.Name)
            Assert.AreSame(download.Stream, download.Stream)
            Assert.AreEqual("{\rtf1}", TestHelper.GetTextFromStream(download.Stream))
        Finally
            File.Delete(path)
        End Try
    End Sub

    <Test>
    Public Sub ProgressStartsAtATenthForADownloadedFileAndAHalfTenthOtherwise()
        Dim stream As New MemoryStream(New Byte(99) {})
        stream.Position = 50

        ' With a stream the fraction is 0.1 plus 0.9 times the position share: 50 of 100 bytes
        ' gives 0.1 + 0.45 = 0.55.
        Assert.AreEqual(0.55F, New FileTransferProgress(stream).Percent, 0.0001F)
        ' With byte counts only, the base is 0.05: 25 of 100 gives 0.05 + 0.225 = 0.275.
        Assert.AreEqual(0.05F + 0.9F * 0.25F, New FileTransferProgress() With {.BytesTransferred = 25, .BytesTotal = 100}.Percent, 0.0001F)
        stream.Dispose()
        ' Once the stream is disposed, only the base 0.1 is left.
        Assert.AreEqual(0.1F, New FileTransferProgress(stream).Percent, 0.0001F)
    End Sub

    Private Class MirrorHost
        Implements ICDNUrlProvider
        Public Function GetCDNUrl(directUrl As Uri) As Uri Implements ICDNUrlProvider.GetCDNUrl
            ' Adds a "cdn." prefix to the host and keeps the scheme, port and path.
            Return New UriBuilder(directUrl) With {.Host = "cdn." & directUrl.Host}.Uri
        End Function
    End Class

    <Test>
    Public Sub OnlyAnAbsoluteMediaAddressHasACDNAddress()
        Assert.AreEqual("http://cdn.localhost:8002/media/12.mp4", New MirrorHost().TryGetCDNUrl("http://localhost:8002/media/12.mp4"))
        ' A relative address has no CDN form, so the result is an empty string.
        Assert.AreEqual("", New MirrorHost().TryGetCDNUrl("media/12.mp4"))
    End Sub
End Class
