' Stands in for the platform with in-memory data. The constructor seeds ten fake records, and each
' gets a list of fake documents keyed by record id. Searches ignore every filter and return all
' records, downloads return generated streams, and condition updates do nothing. Record ids and
' document ids draw from one counter, so they interleave.
Imports Accela.Web.SDK.Models
Imports M2Common

Friend Class TestConstructAPIManager
    Implements IConstructAPIManager

    Private mConfig As Accela.Web.SDK.IConfigurationProvider
    Private mTokenManager As TokenManager
    Sub New(config As IntegrationConfig, tokenManager As TokenManager)
        mConfig = config
        mTokenManager = tokenManager
        InitData()
    End Sub

    Public ReadOnly Property ConfigProvider As Accela.Web.SDK.IConfigurationProvider Implements IConstructAPIManager.ConfigProvider
        Get
            Return mConfig
        End Get
    End Property

    Function DownloadDocument(documentID As Integer) As System.IO.Stream Implements IConstructAPIManager.DownloadDocument
        ' Random.Next(1, 20) picks a size of 1 to 19 units.
        Return CreateRandomStream(New Random().Next(1, 20))
    End Function

    Function GetRecordDocuments(recordID As String) As Document() Implements IConstructAPIManager.GetRecordDocuments
        ' A record added without attachments has no dictionary entry, so the empty array is passed
        ' as the fallback.
        Return Util.TryGet(mRecordDocs, recordID, New Document() {})
    End Function

    Function SearchRecords(fromDate As Date, toDate As Date, query As String, filterByCondition As Boolean, Optional recordLimit As Integer = -1) As Record() Implements IConstructAPIManager.SearchRecords
        Return mFakeRecords.ToArray()
    End Function

    Function GetRecordByCustomID(recordNum As String) As Record Implements IConstructAPIManager.GetRecordByCustomID

        Return mFakeRecords.FirstOrDefault(Function(r) r.customId = recordNum)

    End Function

    Private Function CreateRandomStream(megs As Integer) As System.IO.Stream
        ' Each unit is 1000 × 1024 bytes, so megs = 2 gives 2,048,000 bytes.
        Dim numRandomBytes = megs * 1000 * 1024
        Dim ms As New System.IO.MemoryStream()
        While numRandomBytes > 0
            numRandomBytes -= 1
            ' Each byte is the remaining count mod 255, so the content repeats in a descending
            ' cycle from 254 to 0.
            ms.WriteByte(CByte(numRandomBytes Mod 255))
        End While

        ms.Seek(0, IO.SeekOrigin.Begin)
        Return ms
    End Function

    Private mFakeRecords As New List(Of Record)
    Private mRecordDocs As New Dictionary(Of String, Document())

    Private Sub InitData()
        ' Four titled records plus six numbered ones give ten records, all with attachments.
        AddFakeRecord("A VERY IMPORTANT KIND OF DOCUMENT", 5)
        AddFakeRecord("ANOTHER SUPER IMPORTANT THING", 7)
        AddFakeRecord("THIS ITEM IS CRUCIAL TO EVERYTHING", 4)
        AddFakeRecord("THIS ITEM'S NAME IS REALLY LONG. I MEAN GOD DAMN. IT REALLY SHOULD STOP AT SOME POINT DON'T YOU THINK? THIS IS COMPLETELY CRAZY. WHO'D NAME AN ITEM THIS LONG?", 4)
        For i = 1 To 6
            AddFakeRecord("SOME KIND OF ITEM #" & i, 2)
        Next
    End Sub

    Private Sub AddFakeRecord(title As String, numAttachments As Integer, Optional id As String = "")
        ' Static local, so the counter persists across calls on this instance and keeps generated
        ' ids unique.
        Static _recID As Integer = 1
        Dim r As New Record()

        If Util.IsNullOrEmptyOrWhitespace(id) Then
            r.id = "FAKEREC-" & _recID & "-2014"
        Else
            r.id = id
        End If

        _recID += 1

        ' A local midnight shifted by the counter in days, then converted to UTC, so the result
        ' depends on the machine's time zone.
        r.openedDate = New Date(2014, 1, 1).AddDays(_recID).ToUniversalTime().ToString("u")
        r.name = title
        r.status = New Status()
        r.status.group = "Status Group"
        r.status.text = "Totally rad man"
        r.status.value = "hey yo"
        r.addresses = New List(Of Address)
        r.addresses.Add(New Address() With {.addressLine1 = "this is line 1", .addressLine2 = "this is line 2"})
        r.addresses.Add(New Address() With {.city = "citytownville", .addressLine1 = "this is line 1", .addressLine2 = "this is line 2"})

        mFakeRecords.Add(r)

        If numAttachments > 0 Then
            Dim attachments As New List(Of Document)
            For attID = 0 To numAttachments - 1
                Dim a As New Document()
                ' Document ids continue the same counter. The first record becomes FAKEREC-1-2014
                ' and the counter moves to 2. Its five attachments take ids 2 to 6, and the next
                ' record becomes FAKEREC-7-2014.
                a.id = _recID
                _recID += 1
                a.fileName = "ATTACHMENT #" & attID & ".txt"
                attachments.Add(a)
            Next
            ' Add throws if this record id is already present, as when the same explicit id is
            ' passed twice.
            mRecordDocs.Add(r.id, attachments.ToArray)
        End If

    End Sub

    Public Sub UpdateRecordCondition(recordID As String, condition As Condition) Implements IConstructAPIManager.UpdateRecordCondition

    End Sub


End Class
