' Generates a resolution printout and an agenda document from server templates and saves each
' under C:\test. There are two setup methods, and both tests call SetupFromDevelop. It connects to
' the development server, loads startup and resolution data and the agenda data for one meeting
' into a dataset, and records the agenda ID. SetupFromMetropolis loads only startup and resolution
' data for another server and does not set mMeetingID or mAgendaID. Both tests end with
' Assert.Fail after saving their output.
Imports TalraLix
Imports M2Common
Imports M2Common.DB_1_0
Imports M2Common.DBExtensions
Imports NUnit.Framework

<TestFixture>
Public Class TestLegHistory

#Region "Test Jobs"

    ''' <summary>
    ''' Shared state written by the setup methods and read by the tests; a test sees whatever the
    ''' last setup call stored.
    ''' </summary>
    Dim mResolutionID As Long
    Dim mTemplateID As Long
    Dim mAgendaID As Long
    Dim mMeetingID As Long
    Dim mDS As DB

    Private Sub SetupFromDevelop()
        Tests.ClientTestHelper.InitData(New LM.Auth.Models.ConnectionInfo With _
                                  {.Secure = True, _
                                   .ConnectServer = "developer.example", _
                                   .ConnectAgency = "developer", _
                                   .ConnectUserLogin = "testadmin", _
                                   .ConnectPassword = "<password>"} _
                                )
        Dim amClientGeneratorInterop As New AMClientGeneratorInterop(Nothing)
        Dim generator As New TalraLix.Generator(amClientGeneratorInterop, "")
        Dim generatorParams As New GenerateParams

        mDS = New DB
        'pull down all data for this template
        mDS.Merge(Main.Data.StartupDataGet)
        mResolutionID = 1257
        mTemplateID = 1056
        mMeetingID = 1782

        mDS.Merge(Main.Data.ResolutionGet(mResolutionID, False))
        mDS.Merge(Main.Data.AgendaGet_Wizard(0, mMeetingID, Nothing, MinuteTraqService.MeetingFilter.All))
        ' The agenda ID comes from the agenda row whose MeetingID matches, so it depends on the
        ' AgendaGet_Wizard merge just before.
        mAgendaID = mDS.Agenda.FindTableRow(Of AgendaRow)("MeetingID=" & mMeetingID, "", DataViewRowState.CurrentRows).AgendaID
    End Sub

    ''' <summary>
    ''' Unlike the development setup, this one merges no agenda data, so DoAgendaTest would not find
    ''' its agenda row after it.
    ''' </summary>
    Private Sub SetupFromMetropolis()
        Tests.ClientTestHelper.InitData(New LM.Auth.Models.ConnectionInfo With _
                                  {.Secure = True, _
                                   .ConnectServer = "sample.example", _
                                   .ConnectAgency = "sample", _
                                   .ConnectUserLogin = "testadmin", _
                                   .ConnectPassword = "---"} _
                                )

        mDS = New DB
        'pull down all data for this template
        mDS.Merge(Main.Data.StartupDataGet)
        mResolutionID = 1412
        mTemplateID = 1139

        mDS.Merge(Main.Data.ResolutionGet(mResolutionID, False))
    End Sub

    <TestCase>
    Public Sub DoTest()
        SetupFromDevelop()

        'generate data for one resolution based on a template
        Dim amClientGeneratorInterop As New AMClientGeneratorInterop(Nothing)
        Dim generator As New TalraLix.Generator(amClientGeneratorInterop, "")
        Dim params As New GenerateParams
        ' The meeting ID is taken from the resolution row merged during setup, not from
        ' mMeetingID.
        Dim wDoc = generator.GeneratePrintout(params, mResolutionID, mDS.Resolution.FindByResolutionID(mResolutionID).MeetingID, mTemplateID, mDS, False, False, False, False)
        Try
            ' On a save exception, a second attempt writes to a unique GUID-suffixed file name.
            wDoc.Save("C:\test\out.doc")
        Catch ex As Exception
            wDoc.Save("C:\test\out_ " & Guid.NewGuid.ToString & ".doc")
        End Try

        ' The forced failure runs on every path that reaches it, whatever was generated.
        Assert.Fail("Forced Fail until proper document can be detected")
    End Sub

    <TestCase>
    Public Sub DoAgendaTest()
        SetupFromDevelop()

        'generate the agenda document
        Dim amClientGeneratorInterop As New AMClientGeneratorInterop(Nothing)
        Dim generator As New TalraLix.Generator(amClientGeneratorInterop, "")
        Dim params As New GenerateParams
        ' The agenda document type is paired with the agenda ID found during setup;
        ' GeneratedDocument holds the Word document that is then saved.
        Dim wDoc = generator.GenerateDocument(M2Common.TemplateSetDocType.Agenda, params, mAgendaID, mDS).GeneratedDocument
        Try
            wDoc.Save("C:\test\out.doc")
        Catch ex As Exception
            wDoc.Save("C:\test\out_ " & Guid.NewGuid.ToString & ".doc")
        End Try

        ' As in DoTest, the test always fails once the document has been saved.
        Assert.Fail("Forced Fail until proper document can be detected")
    End Sub


#End Region
End Class
