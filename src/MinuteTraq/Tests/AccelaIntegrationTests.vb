' Runs NUnit tests against a live Accela-backed integration and the meeting-document service. Init
' builds the shared integration helper and remote service from Main.Master, which
' ClientTestHelper.InitData must load first. The tests fetch importable records over an almost
' unbounded date range and check their "Legislative Management" condition. They also switch that
' condition's status and restore it, find a meeting document by the record's custom ID, and import
' a record. TestUpdateRecordCondition and TestImportRecord change remote data, and the import test
' first deletes any earlier import. TestObjectToDictionary needs no server: it flattens the
' embedded sample record into dotted keys.
Option Compare Text
Imports ConstructSDKIntegration
Imports LM.Auth.Models
Imports M2Common
Imports MinuteTraqMisc
Imports MinuteTraqMisc.FilterModel
Imports MinuteTraqMisc.LookupModels
Imports ElteVia.PresentationModels
Imports ElteVia.PresentationModels.MeetingDocModels
Imports ElteVia.Services.Interfaces
Imports ElteVia.Services.Interfaces.PresentationServiceInterfaces
Imports MinuteTraq.Tests
Imports ElteVia.RemoteClient
Imports NUnit.Framework

Namespace Tests
<TestFixture> _
Public Class AccelaIntegrationTests
    Dim mIntegrationHelper As IntegrationHelper
    ''' <summary>
    ''' A serialized record with custom forms and contacts, used only by TestObjectToDictionary.
    ''' </summary>
    Dim mSampleJson As String = "{""customForms"":[{""id"":""PMT_RES-SITE"",""Flood Zone"":null,""Base Flood Elevation"":null,""Disturbed Acreage"":null,""Not in Flood Zone"":""CHECKED"",""Total Acreage"":"".25""},{""id"":""PMT_RES-GENERAL"",""Building Height"":null,""Fire Sprinkler Comments"":null,""Proposed Use"":""1 & 2 Family Residence"",""Ground Floor Area"":null,""Number of Bathrooms"":null,""Number of Kitchens"":null,""Fire Sprinklers Included in Project?"":""No"",""Number of Stories"":""2"",""Total Floor Area"":""2000"",""Existing Use"":null,""Fire Sprinkler Type"":null},{""id"":""PMT_RES-PERMIT.cDATES"",""Plan Review Expiration Date"":null,""Permit Expiration Date"":null,""Scheduled Start Date"":null},{""id"":""PMT_RES-ZONING"",""Planning Case Required"":null,""Parking Spaces Required"":null,""Parking Spaces Provided"":null,""Zoning 1"":null,""Land Use 1"":null,""Zoning 2"":null,""Land Use 2"":null,""Zoning 3"":null,""Required Planning Case Type"":null,""Land Use 3"":null}],""contacts"":[{""startDate"":""2015-04-22 13:21:46"",""organizationName"":""GENERAL CONTRACTORS INC"",""email"":""contractor@mail.example"",""individualOrOrganization"":""organization"",""isPrimary"":""N"",""id"":""60372063"",""phone2"":""5550100001"",""phone3"":""5550100002"",""recordId"":{""id"":""CLOUD04-DUB15-00000-00003"",""serviceProviderCode"":""CLOUD04"",""trackingId"":0,""value"":""DUB15-00000-00003""},""status"":{""value"":""A"",""text"":""Active""},""type"":{""value"":""Applicant"",""text"":""Applicant""},""relation"":{""value"":""Applicant"",""text"":""Applicant""},""address"":{""city"":""Pleasantville"",""postalCode"":""97777"",""addressLine1"":""100 W First St Suite 1001"",""country"":{""value"":""US"",""text"":""United States""},""state"":{""value"":""CA"",""text"":""CA""}}},{""startDate"":""2015-04-24 00:00:00"",""firstName"":""Jordan"",""lastName"":""Sample"",""email"":""developer@mail.example"",""individualOrOrganization"":""individual"",""isPrimary"":""Y"",""id"":""60372078"",""phone3"":""5550100003"",""recordId"":{""id"":""CLOUD04-DUB15-00000-00003"",""serviceProviderCode"":""CLOUD04"",""trackingId"":0,""value"":""DUB15-00000-00003""},""status"":{""value"":""A"",""text"":""Active""},""type"":{""value"":""Developer"",""text"":""Developer""},""relation"":{""value"":""Developer"",""text"":""Developer""},""address"":{}}],""name"":""Residential Addition of deck to the home"",""id"":""CLOUD04-DUB15-00000-00003"",""priority"":{""value"":""1"",""text"":""1""},""type"":{""module"":""Permits"",""type"":""Residential"",""value"":""Permits/Residential/New/NA"",""category"":""NA"",""text"":""Residential New"",""group"":""Permits"",""subType"":""New"",""alias"":""Residential New"",""id"":""Permits-Residential-New-NA""},""description"":""Adding additional entry point and deck across back of house. Has cement foundation"",""reportedChannel"":{""value"":""Call Center"",""text"":""Call Center""},""reportedDate"":""2015-04-22 00:00:00"",""status"":{""value"":""Submitted"",""text"":""Submitted""},""createdBy"":""ADMIN"",""module"":""Permits"",""serviceProviderCode"":""CLOUD04"",""statusDate"":""2015-04-22 13:21:46"",""totalJobCost"":0.0,""initiatedProduct"":""AV360"",""customId"":""PMT15-00001"",""undistributedCost"":0.0,""recordClass"":""COMPLETE"",""constructionType"":{""value"":""101"",""text"":""Single Family Houses Detached""},""openedDate"":""2015-04-22 00:00:00"",""trackingId"":206691761,""housingUnits"":1,""numberOfBuildings"":1,""estimatedProductionUnit"":0.0,""actualProductionUnit"":0.0,""renewalInfo"":{""expirationDate"":""2015-04-22 13:21:46""},""statusType"":""OPEN"",""value"":""DUB15-00000-00003"",""totalFee"":25.0,""totalPay"":0.0,""balance"":25.0,""booking"":false,""infraction"":false,""misdemeanor"":false,""offenseWitnessed"":false,""defendantSignature"":false,""publicOwned"":false}"

    Dim mMeetingDocService As IMeetingDocPresentationService

    <OneTimeSetUp> _
    Public Sub Init()
        ' This must run before the lines below read Main.Master.
        ClientTestHelper.InitData(Nothing)

        ' The configuration combines agency settings with the current user's primary department
        ' and user ID. The token manager is given that same configuration.
        Dim config = New IntegrationConfig(M2Common.Main.Master.AgencySettings, New Lookup(M2Common.Main.Master.CurrentUser.PrimeDepartmentID), New Lookup(M2Common.Main.Master.CurrentUser.UserID))
        mIntegrationHelper = ConstructSDKIntegration.ClientIntegrationHelper.CreateIntegrationHelper(M2Common.Main.Master.ConnectionInfo, config, New TokenManager(config))

        ' The connectivity check is a lambda, so the service reads Main.Data.Connected each time
        ' it needs it rather than once here.
        mMeetingDocService = New MeetingDocPresentationServiceRemote(M2Common.Main.Master.ConnectionInfo, Function() Main.Data.Connected)
    End Sub

    <TestCase()> _
    Public Sub TestFilterByCondition()
        Dim records = mIntegrationHelper.GetRecordsForImport(#1/2/0001#, #12/30/9999#, "", True, 50)

        Assert.IsFalse(Util.IsEmpty(records), "Did not return any records")
        For Each item In records
            ' Every returned record must carry the Legislative Management condition. A single
            ' record without it fails the test.
            If GetLegislativeManagementCondition(item) Is Nothing Then
                Assert.Fail("Method should only return items in the Legislative Management group")
            End If
        Next
    End Sub

    <TestCase()> _
    Public Sub TestUpdateRecordCondition()
        Dim record = mIntegrationHelper.GetRecordsForImport(#1/2/0001#, #12/30/9999#, "", True, 1).FirstOrDefault
        If record Is Nothing Then
            ' Assert.Fail throws, so a missing record never reaches the code below.
            Assert.Fail("Could not find a record")
        End If

        ' The status is switched to "Condition Met" and then set back to its old value, and the
        ' helper verifies each change.
        Dim oldStatus = GetLegislativeManagementCondition(record).status.value
        TestUpdateRecordCondition(record, "Condition Met")
        TestUpdateRecordCondition(record, oldStatus)
    End Sub

    <TestCase()> _
    Public Sub TestFindRecordByCustomID()
        Dim record = mIntegrationHelper.GetRecordsForImport(#1/2/0001#, #12/30/9999#, "", True, 1).FirstOrDefault
        If record Is Nothing Then
            Assert.Fail("Could not find a record")
        End If

        Dim filter = New MeetingDocFilter
        filter.ExternalFilter = New ExternalFilter With {
            .SourceSystem = Enums.ImportSystem.Accela,
            .RecordType = "record",
            .ExternalKeys = {record.C_Record.customId}
        }

        ' The list is enumerated once here, and the assertion below calls GetList again.
        mMeetingDocService.GetList(filter).ToArray()
        Assert.IsNotNull(mMeetingDocService.GetList(filter).FirstOrDefault, "Could not load meeting doc")
    End Sub

    <TestCase()> _
    Public Sub TestImportRecord()
        Dim record = mIntegrationHelper.GetRecordsForImport(#1/2/0001#, #12/30/9999#, "", True, 1).FirstOrDefault
        If record Is Nothing Then
            Assert.Fail("Could not find a record")
        End If

        ' The condition is reset to "Not Applied" before importing, so the later check that it
        ' reads "Condition Met" is meaningful.
        TestUpdateRecordCondition(record, "Not Applied")

        If record.AlreadyImported Then
            ' The earlier legislative file is deleted so the import creates a new one. The record
            ' is then fetched again because its AlreadyImported state is now stale.
            Main.Data.ResolutionDelete(record.AM_LegiFile.ID)
            record = mIntegrationHelper.GetRecordsForImport(#1/2/0001#, #12/30/9999#, "", True, 1).FirstOrDefault
            If record Is Nothing Then
                Assert.Fail("Could not find a record")
            End If
        End If

        record.ShouldBeImported = True
        Dim DOC = mIntegrationHelper.ImportRecord(record)
        Assert.IsTrue(DOC IsNot Nothing AndAlso DOC.ID > 0, "Did not create a legislative file")

        record = mIntegrationHelper.GetRecordsForImport(#1/2/0001#, #12/30/9999#, "", True, 1).FirstOrDefault
        Dim condition = GetLegislativeManagementCondition(record)
        ' Importing must set the source record's condition to contain "Condition Met".
        Assert.IsTrue(condition IsNot Nothing AndAlso condition.status IsNot Nothing AndAlso condition.status.value.Contains("Condition Met"))

        record = mIntegrationHelper.GetRecordsForImport(#1/2/0001#, #12/30/9999#, "", True, 1).FirstOrDefault
        ' A fresh fetch must show the record as imported and linked to the file that was just
        ' created.
        Assert.IsTrue(record.AlreadyImported AndAlso record.AM_LegiFile.ID = DOC.ID)
    End Sub

    ''' <summary>
    ''' This public helper has no TestCase attribute. It pushes the new status through the API
    ''' manager and then re-reads the first importable record, so it relies on the same record
    ''' coming back first. StartsWith accepts a stored status that begins with newStatus.
    ''' </summary>
    Public Sub TestUpdateRecordCondition(ByVal record As RecordToLegiFile, ByVal newStatus As String)
        Dim cond = GetLegislativeManagementCondition(record)
        cond.status = New Accela.Web.SDK.Models.Status With {
            .value = newStatus
        }
        mIntegrationHelper.GetConstructAPIManager().UpdateRecordCondition(record.C_Record.id, cond)


        Dim newRecord = mIntegrationHelper.GetRecordsForImport(#1/2/0001#, #12/30/9999#, "", True, 1).FirstOrDefault
        Assert.IsTrue(GetLegislativeManagementCondition(newRecord).status.value.StartsWith(newStatus), "Status does not match")
    End Sub

    Private Function GetLegislativeManagementCondition(ByVal rec As RecordToLegiFile) As Accela.Web.SDK.Models.Condition
        If rec Is Nothing OrElse rec.C_Record Is Nothing Then
            Return Nothing
        Else
            ' Because of Option Compare Text, this = comparison ignores case. The Contains and
            ' StartsWith calls elsewhere are method calls and are not affected.
            Return rec.C_Record.conditions.Ne.FirstOrDefault(Function(c) c.group IsNot Nothing AndAlso c.group.value = "Legislative Management")
        End If
    End Function

    <TestCase()> _
    Public Sub TestObjectToDictionary()
        Dim rec = JSONHelper.FromJSON(Of Accela.Web.SDK.Models.Record)(mSampleJson)
        Dim helper = New RecordExtraFieldsToDictionary
        ' With an empty prefix, nested values are keyed by their path, for example customForms,
        ' then the form id, then the field name, joined with dots.
        Dim details = helper.ExtractProperties("", rec)
        Assert.AreEqual("1 & 2 Family Residence", details("customForms.PMT_RES-GENERAL.Proposed Use"))

        Assert.IsTrue(Util.IsEmpty(helper.ErrorLog))
    End Sub


End Class
End Namespace
