Imports NUnit.Framework

''' <summary>
''' The program's start (Main's default path) against the stand-in server on 127.0.0.1:8002: the
''' main window opens, the program connects as admin of agency master, and the main window's tools
''' follow the connection. Needs a display (Xvfb) and the stand-in server, as CI gives.
''' </summary>
<TestFixture>
Public Class StartTests

    <Test>
    Public Sub MainWindowConnectsToTheServer()
        Dim oMaster As New M2Common.ClientMasterData("MinuteTraq", M2Common.Util.M2CommonVersion, Function() Main.Data.Cache, Function(t, id, f) Main.Data.GetCachedFilePath(t, id, f))
        M2Common.Main.Initialize(Function() oMaster)
        Main.Data = New MinuteTraqData
        Main.App = New MinuteTraqApp
        Try
            Main.App.Load()
            Main.App.OpenMainForm()
            Assert.IsFalse(Main.App.MainForm.tbMain.Tools("FileNewAgenda").SharedProps.Enabled, "Without a connection there is nothing to make.")

            Main.App.ConnectTo(False, "127.0.0.1:8002", "master", 100000, "admin", "admin")

            Assert.IsTrue(Main.Data.Connected)
            Assert.AreEqual("admin", M2Common.Main.Master.CurrentUserAccount.UserLogin)
            Assert.IsTrue(Main.App.MainForm.Visible)
            Assert.IsTrue(Main.App.MainForm.tbMain.Tools("FileNewAgenda").SharedProps.Enabled, "Connected as admin, File > New > Agenda is offered.")
        Finally
            Main.App.Disconnect()
            If Main.App.MainForm IsNot Nothing Then Main.App.MainForm.Close()
        End Try
    End Sub
End Class
