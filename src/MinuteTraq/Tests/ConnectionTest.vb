' Times a connection attempt for each case and compares the whole seconds elapsed with
' timeoutSeconds. On success, the time must be within the limit. In the Catch path,
' expectedTimeout decides whether the time must reach the limit or stay under it. Finally always
' disconnects.
Imports MinuteTraqMisc
Imports NUnit.Framework
Namespace Tests
<TestFixture> _
Public Class ConnectionTest

    <OneTimeSetUp> _
    Public Sub Init()
    End Sub

    <TestCase(True, "devtest.vendor.example", "devtestagency", 100, Enums.UserType.NormalUser, "testadmin", "<password>", "1", False), TestCase(True, "county.vendor.example", "countyagency", 100, Enums.UserType.NormalUser, "testadmin", "<password>", "203.0.113.10", False), TestCase(True, "county.vendor.example", "countyagency", 1, Enums.UserType.NormalUser, "testadmin", "<password>", "203.0.113.10", False)> _
    Public Sub TestConnect(ByVal secured As Boolean, ByVal server As String, ByVal agency As String, ByVal timeoutSeconds As Integer, ByVal userType As Enums.UserType, ByVal userLogin As String, ByVal password As String, ByVal sourceAddress As String, ByVal expectedTimeout As Boolean)

        Dim watch = Stopwatch.StartNew
        Dim elapsedTime As TimeSpan
        Try

            Assert.Fail("Need to redo this code")

            elapsedTime = watch.Elapsed
            ' Truncation drops fractions, so 1.9 seconds counts as 1 and passes a one-second
            ' limit.
            Assert.IsTrue(Math.Truncate(elapsedTime.TotalSeconds) <= timeoutSeconds)
        Catch ex As Exception
            elapsedTime = watch.Elapsed
            If expectedTimeout Then
                Assert.IsTrue(Math.Truncate(elapsedTime.TotalSeconds) >= timeoutSeconds)
            Else
                Assert.IsTrue(Math.Truncate(elapsedTime.TotalSeconds) < timeoutSeconds)
            End If
        Finally
            Main.Data.Disconnect()
        End Try
    End Sub

End Class
End Namespace
