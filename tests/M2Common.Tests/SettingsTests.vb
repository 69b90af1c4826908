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
        Dim oWriter As New Config.MinuteTraqSettings()
        oWriter.ConnectAgency = "master"
        oWriter.ConnectUserName = "admin"

        Dim oReader As New Config.MinuteTraqSettings()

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

End Class
