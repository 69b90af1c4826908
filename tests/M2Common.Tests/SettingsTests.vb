' Points the settings file at a fresh temporary folder before each test by setting
' XDG_CONFIG_HOME, then restores the old value and removes the folder afterwards. The tests check
' that one settings object's writes are visible to a new one, that missing values default to
' empty, and that a template-set float survives a save and reload under a culture that writes a
' comma as its decimal separator.
Imports NUnit.Framework
Imports M2Common

''' <summary>
''' The client settings file (QuareTec Config): values written by one settings object are read
''' back by another. The settings folder is moved to a temporary folder for the test.
''' </summary>
<TestFixture>
Public Class SettingsTests

    Private msFolder As String
    Private msOldConfigHome As String

    <SetUp>
    Public Sub MoveSettingsFolder()
        msFolder = IO.Path.Combine(IO.Path.GetTempPath(), "M2CommonTests_" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(msFolder)
        ' Kept so TearDown can restore it; restoring Nothing removes the variable again.
        msOldConfigHome = Environment.GetEnvironmentVariable("XDG_CONFIG_HOME")
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", msFolder)
    End Sub

    <TearDown>
    Public Sub RestoreSettingsFolder()
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", msOldConfigHome)
        If IO.Directory.Exists(msFolder) Then IO.Directory.Delete(msFolder, True)
    End Sub

    <Test>
    Public Sub SettingWrittenIsReadByTheNextSettingsObject()
        ' Setting a property persists it at once: no save call comes before the reader is created.
        Dim oWriter As New Config.MinuteTraqSettings()
        oWriter.ConnectAgency = "master"
        oWriter.ConnectUserName = "admin"

        Dim oReader As New Config.MinuteTraqSettings()

        ' The path must lie under the redirected folder, proving the environment variable was
        ' honored.
        Assert.AreEqual(IO.Path.Combine(msFolder, "MIBEVEL", "MinuteTraq", "MinuteTraq.exe.config"), oReader.Path, "The file RunUpdate reads, in the settings folder.")
        Assert.AreEqual("master", oReader.ConnectAgency)
        Assert.AreEqual("admin", oReader.ConnectUserName)
    End Sub

    <Test>
    Public Sub MissingSettingGivesItsDefault()
        Dim oSettings As New Config.MinuteTraqSettings()

        Assert.AreEqual(String.Empty, oSettings.InstalledProgramPath)
        Assert.AreEqual(String.Empty, oSettings.AutoUpdateRunAsPassword)
    End Sub

    <Test>
    Public Sub TemplateSetMarginSavedUnderACommaCultureReadsBackTheSame()
        Dim oData As New DB()
        oData.EnforceConstraints = False
        Dim oSet As DB_1_0.TemplateSetRow = oData.TemplateSet.NewTemplateSetRow()
        oSet.TemplateSetID = 1
        oData.TemplateSet.AddTemplateSetRow(oSet)
        Dim oCulture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' A culture with a comma decimal, so the margin would not read back as 0.3 if saving and
        ' loading used different number formats.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            Dim oWriter As New TemplateSetSettings(oSet, False)
            oWriter.AppendixWatermarkMarginLeft = 0.3F
            oWriter.Save()

            Assert.AreEqual(0.3F, New TemplateSetSettings(oSet, True).AppendixWatermarkMarginLeft)
        Finally
            ' Restored in Finally because the culture belongs to the test thread and would
            ' otherwise leak into later tests.
            Threading.Thread.CurrentThread.CurrentCulture = oCulture
        End Try
    End Sub

End Class
