Imports NUnit.Framework

''' <summary>
''' The program's start (Main's default path) against the stand-in server on 127.0.0.1:8002: the
''' main window opens, the program connects as admin of agency master, and the main window's tools
''' follow the connection and File > Disconnect. Needs a display (Xvfb) and the stand-in server, as CI
''' gives.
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
            Assert.IsFalse(Main.App.MainForm.tbMain.Tools("FileDisconnect").SharedProps.Enabled, "Not connected yet, there is nothing to disconnect.")
            ' MINUTETRAQ_SERVER points the test at another stand-in (host:port), as in MinuteTraqServer.Tests.
            Main.App.ConnectTo(False, Util.Ne(Environment.GetEnvironmentVariable("MINUTETRAQ_SERVER"), "127.0.0.1:8002"), "master", 100000, "admin", "admin")

            Assert.IsTrue(Main.Data.Connected)
            Assert.AreEqual("admin", M2Common.Main.Master.CurrentUserAccount.UserLogin)
            Assert.IsTrue(Main.App.MainForm.Visible)
            Assert.IsFalse(Main.App.MainForm.tbMain.Tools("FileConnect").SharedProps.Enabled, "Connected, File > Connect is no longer offered.")
            Assert.IsTrue(Main.App.MainForm.tbMain.Tools("FileDisconnect").SharedProps.Enabled, "Connected, File > Disconnect is offered.")
            Assert.IsTrue(Main.App.MainForm.tbMain.Tools("FileNew").SharedProps.Enabled, "Connected, File > New is offered.")

            Main.App.Disconnect()
            Assert.IsFalse(Main.Data.Connected)
            Assert.IsTrue(Main.App.MainForm.tbMain.Tools("FileConnect").SharedProps.Enabled, "Disconnected, File > Connect is offered again.")
            Assert.IsFalse(Main.App.MainForm.tbMain.Tools("FileNew").SharedProps.Enabled, "Disconnected, none of File > New's commands is offered, so neither is File > New.")
        Finally
            If Main.Data.Connected Then Main.Data.Disconnect()
            If Main.App.MainForm IsNot Nothing Then Main.App.MainForm.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Main's start (StartMinuteTraq) shows its splash for 2 seconds: it is gone while the connect dialog that the
    ''' start shows after it is still up (the splash, disabled by the modal dialog, stayed for the whole session).
    ''' </summary>
    <Test>
    Public Sub StartsSplashClosesAfterItsTimeWhileTheConnectDialogIsUp()
        Dim fSplashShown, fSplashOpen As Boolean
        Dim dStart = Date.Now
        Dim oTimer As New Timer With {.Interval = 200}
        AddHandler oTimer.Tick, Sub()
                                    fSplashShown = fSplashShown OrElse Application.OpenForms.OfType(Of frmAbout)().Any()
                                    If Date.Now < dStart.AddSeconds(4) Then Exit Sub
                                    Dim oConnect = Application.OpenForms.OfType(Of frmConnect)().FirstOrDefault(Function(f) f.Visible)
                                    If oConnect IsNot Nothing Then
                                        fSplashOpen = Application.OpenForms.OfType(Of frmAbout)().Any()
                                        oConnect.cmdCancel.PerformClick()
                                    ElseIf Main.App.MainForm IsNot Nothing AndAlso Main.App.MainForm.Visible OrElse Date.Now > dStart.AddSeconds(60) Then
                                        oTimer.Stop()
                                        Main.App.MainForm.Close()
                                    End If
                                End Sub
        oTimer.Start()
        Try
            Main.StartMinuteTraq()
        Finally
            oTimer.Dispose()
        End Try
        Assert.IsTrue(fSplashShown, "The start shows its splash.")
        Assert.IsFalse(fSplashOpen, "The splash closed after its 2 seconds, while the connect dialog is up.")
    End Sub
End Class
