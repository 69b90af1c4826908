' Extracts stamp images embedded as manifest resources of the executing assembly. GetStamps writes
' every stamp and its large variant into a temporary folder and returns their IDs and file paths
' sorted by ID. GetStampImage instead reads one resource straight into an in-memory Bitmap. Both
' shared entry points build a throwaway manager, so the cached assembly lives only for that one
' call.
Imports M2Common
Imports System.IO
Imports System.Reflection
Imports QuareTec

Namespace Global.M2Common
Public Class StampResourceManager

    Private msTempRootPath As String
    Private moAssembly As Assembly
    Public Shared Function GetStamps(ByVal sFileRootPath As String) As IEnumerable(Of StampResource)
        Dim loMgr As New StampResourceManager(sFileRootPath)
        Return loMgr.LoadStamps()
    End Function
    Public Shared Function GetStampImage(ByVal sKey As String) As Bitmap
        Dim loMgr As New StampResourceManager("")
        Return loMgr.LoadStampImage(sKey)
    End Function

    Private Sub New(ByVal sTempRootPath As String)
        Me.msTempRootPath = Util.VerifyDir(sTempRootPath, True)
    End Sub

    Private ReadOnly Property Assembly As Assembly
        Get
            If moAssembly Is Nothing Then
                moAssembly = System.Reflection.Assembly.GetExecutingAssembly()
            End If
            Return moAssembly
        End Get
    End Property

    Private Function LoadStamps() As IEnumerable(Of StampResource)
        Dim lasResourceName As String() = Assembly.GetManifestResourceNames()
        ' Names containing "_big" in any letter case are skipped because LoadStampResource
        ' extracts each large variant together with its base image. Names without "Stamp_" map to
        ' Nothing before reaching Util.WhereNotNull.
        Return Util.WhereNotNull(lasResourceName.Where(Function(n) Not n.ToLower().Contains("_big")).Select(AddressOf LoadStampResource)).OrderBy(Function(o) o.ID)
    End Function

    Private Function LoadStampImage(ByVal sKey As String) As Bitmap
        ' The key must match the start of a resource name after the "QuareTec." prefix, and the
        ' first match in manifest order wins, so "Stamp_1" would also match "Stamp_12.png".
        Dim lsResourceName As String = Me.Assembly.GetManifestResourceNames().FirstOrDefault(Function(s) s.StartsWith("QuareTec." + sKey))
        Dim loRStream As System.IO.Stream = Assembly.GetManifestResourceStream(lsResourceName)
        Dim loSrcBmp As New Bitmap(loRStream)
        ' The image is copied so the source Bitmap and its stream can be released, because a
        ' Bitmap built from a stream needs that stream open for its whole life.
        Dim loBmp As New Bitmap(loSrcBmp)
        loSrcBmp.Dispose()
        loRStream.Close()
        Return loBmp
    End Function
    Private Function LoadStampResource(sResourceName As String) As StampResource
        If Not sResourceName.Contains("Stamp_") Then
            Return Nothing 'not a stamp
        End If
        ' The ID is the text after the first underscore up to the next dot, so
        ' "QuareTec.Stamp_12.png" gives 12. CInt throws if that text is not numeric.
        Dim lsTemp As String = sResourceName.Substring(sResourceName.IndexOf("_") + 1)
        lsTemp = lsTemp.Substring(0, lsTemp.IndexOf("."))
        Dim lsPath As String = Path.Combine(msTempRootPath, "Stamp_" + lsTemp + ".png")
        SaveLocalFile(sResourceName, lsPath)
        Dim lsPathBig As String = Path.Combine(msTempRootPath, "Stamp_" + lsTemp + "_Big.png")
        ' The large image is expected under the same resource name with "_Big.png" in place of
        ' ".png", for example "QuareTec.Stamp_12_Big.png".
        SaveLocalFile(sResourceName.Replace(".png", "_Big.png"), lsPathBig)
        Return New StampResource() With {
            .ID = CInt(lsTemp),
            .LocalPath = lsPath,
            .LocalPathBig = lsPathBig
        }
    End Function
    Private Sub SaveLocalFile(ByVal sResourceName As String, ByVal sLocalPath As String)
        ' The file is deleted first because File.OpenWrite does not truncate, so a shorter
        ' resource would otherwise leave old trailing bytes in the file.
        If File.Exists(sLocalPath) Then
            File.Delete(sLocalPath)
        End If
        Dim streamReader As Stream = Assembly.GetManifestResourceStream(sResourceName)
        Dim stream As FileStream = File.OpenWrite(sLocalPath)
        stream.Seek(0, SeekOrigin.Begin)
        streamReader.Seek(0, SeekOrigin.Begin)
        Dim bytes(CInt(streamReader.Length) - 1) As Byte
        streamReader.Read(bytes, 0, CInt(streamReader.Length))
        stream.Write(bytes, 0, bytes.Length)
        streamReader.Close()
        stream.Close()
    End Sub
End Class


Public Class StampResource
    Public ID As Integer
    Public LocalPath As String
    Public LocalPathBig As String
End Class

End Namespace
