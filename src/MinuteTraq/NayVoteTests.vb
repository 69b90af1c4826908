' Generates a resolution printout and a minutes document from server templates and saves each as a
' Word file. Each test first calls SetupFromDevelop, which connects to the development server and
' fills the shared fields with fixed resolution, template and meeting IDs. It also merges startup,
' resolution and minutes data into one dataset. Both tests end in Assert.Fail, so they always fail
' after writing their output.
Imports TalraLix
Imports M2Common
Imports M2Common.DB_1_0
Imports System.Data
Imports M2Common.DBExtensions
Imports Microsoft.Office.Interop
Imports NUnit.Framework

<TestFixture>
Public Class NayVoteTests

#Region "Test Jobs"

    ''' <summary>
    ''' These fields are filled by SetupFromDevelop and are only valid after it has run.
    ''' </summary>
    Dim mResolutionID As Long
    Dim mTemplateID As Long
    Dim mMinutesID As Long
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
        mResolutionID = 1300
        mTemplateID = 1061
        mMeetingID = 1786

        mDS.Merge(Main.Data.ResolutionGet(mResolutionID, False))
        mDS.Merge(Main.Data.MinutesGet_Wizard(0, mMeetingID, Nothing, MinuteTraqService.MeetingFilter.All))
        ' The minutes ID can only be found after the minutes merge above has brought in the row
        ' for this meeting.
        mMinutesID = mDS.Minutes.FindTableRow(Of MinutesRow)("MeetingID=" & mMeetingID, "", DataViewRowState.CurrentRows).MinutesID
    End Sub


    <TestCase>
    Public Sub DoTest()
        SetupFromDevelop()

        'generate data for one resolution based on a template
        Dim amClientGeneratorInterop As New AMClientGeneratorInterop(Nothing)
        Dim generator As New TalraLix.Generator(amClientGeneratorInterop, "")
        Dim params As New GenerateParams
        ' The meeting ID comes from the resolution row, so ResolutionGet must already have been
        ' merged into mDS.
        Dim wDoc = generator.GeneratePrintout(params, mResolutionID, mDS.Resolution.FindByResolutionID(mResolutionID).MeetingID, mTemplateID, mDS, False, False, False, False)
        Try
            ' If saving to the fixed name throws, a GUID-suffixed name is tried instead; a failure
            ' there propagates out of the test.
            wDoc.Save("C:\test\out.doc")
        Catch ex As Exception
            wDoc.Save("C:\test\out_ " & Guid.NewGuid.ToString & ".doc")
        End Try

        ' This failure is unconditional, so the test cannot pass even when generation succeeds.
        Assert.Fail("Forced Fail until proper document can be detected")
    End Sub

    <TestCase>
    Public Sub DoMinutesTest()
        SetupFromDevelop()

        'generate the minutes document
        Dim amClientGeneratorInterop As New AMClientGeneratorInterop(Nothing)
        Dim generator As New TalraLix.Generator(amClientGeneratorInterop, "")
        Dim params As New GenerateParams
        ' The minutes document is built from the minutes ID found during setup, together with the
        ' same dataset.
        Dim wDoc = generator.GenerateDocument(M2Common.TemplateSetDocType.Minutes, params, mMinutesID, mDS).GeneratedDocument
        Try
            wDoc.Save("C:\test\out.doc")
        Catch ex As Exception
            wDoc.Save("C:\test\out_ " & Guid.NewGuid.ToString & ".doc")
        End Try

        Assert.Fail("Forced Fail until proper document can be detected")
    End Sub


#End Region
End Class
