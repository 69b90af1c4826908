' NUnit fixture that generates a roll-call list for one meeting's minutes and saves the resulting
' Aspose.Words document to disk. DoMinutesTest first calls SetupFromDevelop. That method
' initialises the test helper with connection settings, merges startup, agenda and minutes data
' for the meeting into one dataset, and reads the agenda and minutes IDs from it. The generator
' then receives the minutes ID, the template ID and name, and that dataset.
Imports NUnit.Framework

<TestFixture>
Public Class TestRollCall
    Private mMeetingID As Long
    Private mAgendaID As Long
    Private mMinutesID As Long
    Private mTemplateName As String
    Private mTemplateID As Integer
    Private mDS As M2Common.DB

    Private Sub SetupFromDevelop()
        Tests.ClientTestHelper.InitData(New LM.Auth.Models.ConnectionInfo() With {
            .Secure = True,
            .ConnectServer = "dev-server.example",
            .ConnectAgency = "developer",
            .ConnectUserLogin = "testadmin",
            .ConnectPassword = "<password>"})
        Dim generator As New TalraLix.Generator(New AMClientGeneratorInterop(Nothing), "")
        Dim params As New TalraLix.GenerateParams()
        mDS = New M2Common.DB()
        mDS.Merge(Main.Data.StartupDataGet())
        mMeetingID = 1782
        mDS.Merge(Main.Data.AgendaGet_Wizard(0, CInt(mMeetingID), Nothing, Nothing))
        mDS.Merge(Main.Data.MinutesGet_Wizard(0, CInt(mMeetingID), Nothing, Nothing))
        ' Both IDs come from the row FindTableRow returns for that MeetingID among current rows,
        ' so the merges above must run first to fill those tables.
        mAgendaID = M2Common.DBExtensions.FindTableRow(Of M2Common.DB_1_0.AgendaRow)(mDS.Agenda, "MeetingID=" & mMeetingID, "", DataViewRowState.CurrentRows).AgendaID
        mMinutesID = M2Common.DBExtensions.FindTableRow(Of M2Common.DB_1_0.MinutesRow)(mDS.Minutes, "MeetingID=" & mMeetingID, "", DataViewRowState.CurrentRows).MinutesID
        mTemplateName = "RollCallListTest"
        mTemplateID = 1060
    End Sub

    <TestCase()>
    Public Sub DoMinutesTest()
        SetupFromDevelop()
        Dim generator As New TalraLix.Generator(New AMClientGeneratorInterop(Nothing), "")
        Dim params As New TalraLix.GenerateParams()
        Dim document As Aspose.Words.Document = generator.GenerateSupplementalReport(M2Common.TemplateSetDocType.RollCallList, params, mMinutesID, mTemplateID, mTemplateName, mDS).GeneratedDocument
        ' If saving to the fixed path throws, the document is saved again under a name carrying a
        ' new GUID.
        Try
            document.Save("C:\test\out.doc")
        Catch ex As Exception
            document.Save("C:\test\out_ " & Guid.NewGuid().ToString() & ".doc")
        End Try
        Assert.Fail("Forced Fail until proper document can be detected")
    End Sub
End Class
