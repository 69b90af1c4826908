' Tests HeaderFunctions and WMPlayerLibrary against ASF files built byte by byte in a temporary
' folder made fresh for each test. WriteAsf builds each inner object with AsfObject, using
' WriteDescriptor for the extended attributes, then writes the outer header object around them.
' The tests read the attributes back and check MBR detection from a stream object. They also add
' scripts and confirm that a file which is not ASF makes ReadAttributes throw a COMException.
Imports System.IO
Imports System.Text
Imports NUnit.Framework
Imports WindowsMedia

''' <summary>
''' Reading and writing Windows Media (ASF) headers through HeaderFunctions, on a small ASF file
''' the test writes itself.
''' </summary>
<TestFixture>
Public Class HeaderFunctionsTests

    ''' <summary>
    ''' Object IDs that WriteAsf and AsfObject write into the file in Guid.ToByteArray order.
    ''' </summary>
    Private Shared ReadOnly HeaderObject As New Guid("75B22630-668E-11CF-A6D9-00AA0062CE6C")
    Private Shared ReadOnly ContentDescription As New Guid("75B22633-668E-11CF-A6D9-00AA0062CE6C")
    Private Shared ReadOnly ExtendedContentDescription As New Guid("D2D0A440-E307-11D2-97F0-00A0C95EA850")
    Private Shared ReadOnly StreamProperties As New Guid("B7DC0791-A9B7-11CF-8EE6-00C00C205365")

    Private msFolder As String

    <SetUp>
    Public Sub MakeFolder()
        msFolder = Path.Combine(Path.GetTempPath(), "WindowsMediaTests_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(msFolder)
    End Sub

    <TearDown>
    Public Sub RemoveFolder()
        Directory.Delete(msFolder, True)
    End Sub

    <Test>
    Public Sub ReadAttributesGivesTheHeaderValues()
        Dim sFile = WriteAsf("meeting.wmv", "Council meeting")
        Dim oHeader As New HeaderFunctions

        Assert.IsTrue(oHeader.ReadAttributes(sFile))

        ' Attributes are keyed by name, so a duplicate name would make ToDictionary throw.
        Dim oValues = oHeader.AttributeDump.Cast(Of AttributeKeyValue)().ToDictionary(Function(a) a.Key, Function(a) a.Value)
        Assert.AreEqual("Council meeting", oValues("Title"))
        Assert.AreEqual("2014", oValues("WM/Year"))
        Assert.AreEqual("7", oValues("WM/TrackNumber"))
        ' The bytes 1, 171 and 255 written by WriteAsf come back in hex as 01-AB-FF after the
        ' BINARY prefix.
        Assert.AreEqual("BINARY: 01-AB-FF", oValues("WM/Picture"))
        ' IsMBR is expected as the last entry, after the attributes read from the file.
        Assert.AreEqual("IsMBR", CType(oHeader.AttributeDump(oHeader.AttributeDump.Count - 1), AttributeKeyValue).Key)
        Assert.AreEqual("False", oValues("IsMBR"))
    End Sub

    <Test>
    Public Sub FileWithAnMBRStreamIsMBR()
        ' Stream number 3 makes WriteAsf add a stream properties object, which IsMBRFile is
        ' expected to report as MBR.
        Dim sFile = WriteAsf("mbr.wmv", "Council meeting", 3US)

        Assert.IsTrue(HeaderFunctions.IsMBRFile(sFile))
    End Sub

    <Test>
    Public Sub AddScriptsTakesTheScripts()
        Dim sFile = WriteAsf("scripts.wmv", "Council meeting")

        Assert.IsTrue(New HeaderFunctions().AddScripts(sFile, {New WMScript(50000000L, "CAPTION", "Item 1: call to order")}))
    End Sub

    <Test>
    Public Sub AddScriptsWithoutScriptsDoesNothing()
        ' The file need not exist, because an empty script array is expected to give False.
        Assert.IsFalse(New HeaderFunctions().AddScripts(Path.Combine(msFolder, "none.wmv"), New WMScript() {}))
    End Sub

    <Test>
    Public Sub ReadAttributesOfAFileThatIsNotAsfThrows()
        Dim sFile = Path.Combine(msFolder, "notes.wmv")
        File.WriteAllText(sFile, "not a media file")

        Dim oHeader As New HeaderFunctions
        Assert.Throws(Of Runtime.InteropServices.COMException)(Sub() oHeader.ReadAttributes(sFile))
    End Sub

    <Test>
    Public Sub PlayerAttributesListTheMediaItem()
        Dim sFile = WriteAsf("player.wmv", "Council meeting")

        ' Attributes returns a DataView. Filtering on Property leaves the single FileType row,
        ' whose Value is expected to be the extension without its dot.
        Dim oView = New WMPlayerLibrary().Attributes(sFile)

        oView.RowFilter = "Property = 'FileType'"
        Assert.AreEqual(1, oView.Count)
        Assert.AreEqual("wmv", oView(0)("Value"))
    End Sub

    ''' <summary>
    ''' Writes an ASF file holding only a header: the title, three extended attributes (a string, a
    ''' DWORD and bytes) and, when given, a stream of that number.
    ''' </summary>
    Private Function WriteAsf(sName As String, sTitle As String, Optional iStream As UShort = 0US) As String
        Dim oObjects As New List(Of Byte())

        ' The title is stored as UTF-16 with a terminating null. For example, 15 characters plus
        ' the null give 32 bytes.
        Dim oTitle = Encoding.Unicode.GetBytes(sTitle & ChrW(0))
        Dim oBody As New MemoryStream
        Using w As New BinaryWriter(oBody)
            ' The title's byte count comes first, then four zero lengths, so only the title's
            ' bytes follow.
            w.Write(CUShort(oTitle.Length))
            For i = 1 To 4
                w.Write(0US)
            Next
            w.Write(oTitle)
        End Using
        oObjects.Add(AsfObject(ContentDescription, oBody.ToArray()))

        oBody = New MemoryStream
        Using w As New BinaryWriter(oBody)
            ' This is the count of descriptors that follow, and it has to match the three
            ' WriteDescriptor calls.
            w.Write(3US)
            WriteDescriptor(w, "WM/Year", 0US, Encoding.Unicode.GetBytes("2014" & ChrW(0)))
            WriteDescriptor(w, "WM/TrackNumber", 3US, BitConverter.GetBytes(7UI))
            WriteDescriptor(w, "WM/Picture", 1US, New Byte() {1, 171, 255})
        End Using
        oObjects.Add(AsfObject(ExtendedContentDescription, oBody.ToArray()))

        If iStream > 0 Then
            ' The body is 54 bytes, all zero except for the stream number, which is written at
            ' byte 48 in BitConverter's byte order.
            Dim oStream(53) As Byte
            BitConverter.GetBytes(iStream).CopyTo(oStream, 48)
            oObjects.Add(AsfObject(StreamProperties, oStream))
        End If

        Dim sFile = Path.Combine(msFolder, sName)
        Using w As New BinaryWriter(File.Create(sFile))
            w.Write(HeaderObject.ToByteArray())
            ' The header size covers its own 30 bytes (16 for the ID, 8 for the size, 4 for the
            ' count, then 1 and 1) plus every inner object. Each inner object already includes its
            ' own 24-byte prefix.
            w.Write(CULng(30 + oObjects.Sum(Function(o) o.Length)))
            w.Write(CUInt(oObjects.Count))
            w.Write(CByte(1))
            w.Write(CByte(2))
            For Each o In oObjects
                w.Write(o)
            Next
        End Using
        Return sFile
    End Function

    Private Shared Sub WriteDescriptor(w As BinaryWriter, sName As String, iType As UShort, oValue As Byte())
        Dim oName = Encoding.Unicode.GetBytes(sName & ChrW(0))
        ' The name length is counted in bytes and includes the null. For example, "WM/Year" is 8
        ' characters with the null, so its length is 16.
        w.Write(CUShort(oName.Length))
        w.Write(oName)
        w.Write(iType)
        w.Write(CUShort(oValue.Length))
        w.Write(oValue)
    End Sub

    Private Shared Function AsfObject(oId As Guid, oBody As Byte()) As Byte()
        ' The array holds 24 bytes plus the body, so a 3-byte body gives 27. The size written at
        ' offset 16 is that total, prefix included.
        Dim oResult(24 + oBody.Length - 1) As Byte
        oId.ToByteArray().CopyTo(oResult, 0)
        BitConverter.GetBytes(CULng(oResult.Length)).CopyTo(oResult, 16)
        oBody.CopyTo(oResult, 24)
        Return oResult
    End Function

End Class
