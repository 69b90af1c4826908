' NUnit tests for helpers in M2Common.Util and M2Common.Util35. They cover HTML encoding, CSV
' splitting with quoted fields, email validation in each mode, a sweep of addresses from a data
' file, and setting the default thread culture. Each TestCase pins an exact expected result, so
' the attribute lists act as the specification of those helpers.
Imports System.Globalization
Imports NUnit.Framework

<TestFixture>
Public Class UtilTests

    ''' <summary>
    ''' EncodeHtmlText is expected to turn tabs into '&amp;#09;' and every line break, including
    ''' each of two lone CRs or LFs, into '&lt;BR&gt;'.
    ''' </summary>
    <TestCase("&", "&amp;")>
    <TestCase(vbTab, "&#09;")>
    <TestCase("""", "&quot;")>
    <TestCase("<", "&lt;")>
    <TestCase(">", "&gt;")>
    <TestCase(vbCrLf, "<BR>")>
    <TestCase(vbCr & vbCr, "<BR><BR>")>
    <TestCase(vbLf & vbLf, "<BR><BR>")>
    Public Sub EncodeHtmlTextTest(input As String, expectedOutput As String)
        Dim result As String = M2Common.Util.EncodeHtmlText(input)
        Assert.AreEqual(expectedOutput, result)
    End Sub

    ''' <summary>
    ''' WebEncodeHtml is expected to escape only &amp;, the double quote, &lt; and &gt;. Tabs, line
    ''' breaks, backticks and curly quotes must come back unchanged.
    ''' </summary>
    <TestCase("&", "&amp;")>
    <TestCase(vbTab, vbTab)>
    <TestCase("""", "&quot;")>
    <TestCase("<", "&lt;")>
    <TestCase(">", "&gt;")>
    <TestCase(vbCrLf, vbCrLf)>
    <TestCase(vbCr & vbCr, vbCr & vbCr)>
    <TestCase(vbLf & vbLf, vbLf & vbLf)>
    <TestCase("`", "`")>
    <TestCase("’", "’")>
    Public Sub WebEncodeHtmlTest(input As String, expectedOutput As String)
        Dim result As String = M2Common.Util.WebEncodeHtml(input)
        Assert.AreEqual(expectedOutput, result)
    End Sub

    <TestCase()>
    Public Sub TestCSVSplit()
        TestCSVSplit("1,2,3,4,5", New String() {"1", "2", "3", "4", "5"})
        TestCSVSplit("""1,2,3"",4,5", New String() {"1,2,3", "4", "5"})
        TestCSVSplit("""1,2"",""3,4"",5", New String() {"1,2", "3,4", "5"})
        TestCSVSplit("""1,2,3"",4,5", New String() {"1,2,3", "4", "5"})
        TestCSVSplit("""1,2"",""3,4"",5", New String() {"1,2", "3,4", "5"})
    End Sub

    ''' <summary>
    ''' Joins both arrays with '+' and compares the two strings, so element order and count must
    ''' match. Quoted fields are expected to keep their inner commas and lose their quotes.
    ''' </summary>
    Private Sub TestCSVSplit(input As String, expectedOutput As String())
        Assert.AreEqual(M2Common.Util.StringJoin(expectedOutput, "+"), M2Common.Util.StringJoin(M2Common.Util.SplitCSVWithQuotes(input), "+"))
    End Sub

    <TestCase(True, True, "pat.lee@mail.example", True)>
    <TestCase(True, True, "p.l@server1.mail.example", True)>
    <TestCase(True, True, "lee@ms1.mail.example", True)>
    <TestCase(True, True, "l.@server1.mail.example", False)>
    <TestCase(True, True, "l@mail.example9", True)>
    <TestCase(True, True, "lp#internal@mail.example", True)>
    <TestCase(True, True, "l_9@[203.0.113.1]", True)>
    <TestCase(True, True, "l..p@mail.example", False)>
    <TestCase(True, True, "lp*@mail.example", True)>
    <TestCase(True, True, "lp@mail..example", False)>
    <TestCase(True, True, "lp@mail.example9", True)>
    <TestCase(True, True, "l.p@server1.mail.example", True)>
    <TestCase(True, True, """l""p""""@mail.example", True)>
    <TestCase(True, True, "lp@contoso.中国", False)>
    <TestCase(True, True, "pat.lee@mail..example", False)>
    <TestCase(True, True, "pat.lee@gov.example", True)>
    <TestCase(True, True, "pat.lee@edu.example", True)>
    <TestCase(True, True, "pat.lee@ing.example", True)>
    <TestCase(True, True, "rdoe@mail.example", True)>
    <TestCase(False, True, "pat.lee@mail.example", True)>
    <TestCase(False, True, "p.l@server1.mail.example", True)>
    <TestCase(False, True, "lee@ms1.mail.example", True)>
    <TestCase(False, True, "l.@server1.mail.example", False)>
    <TestCase(False, True, "l@mail.example9", False)>
    <TestCase(False, True, "lp#internal@mail.example", True)>
    <TestCase(False, True, "l_9@[203.0.113.1]", True)>
    <TestCase(False, True, "l..p@mail.example", False)>
    <TestCase(False, True, "lp*@mail.example", True)>
    <TestCase(False, True, "lp@mail..example", False)>
    <TestCase(False, True, "lp@mail.example9", False)>
    <TestCase(False, True, "l.p@server1.mail.example", True)>
    <TestCase(False, True, """l""p""""@mail.example", False)>
    <TestCase(False, True, "lp@contoso.中国", False)>
    <TestCase(False, True, "pat.lee@mail..example", False)>
    <TestCase(False, True, "pat.lee@gov.example", True)>
    <TestCase(False, True, "pat.lee@edu.example", True)>
    <TestCase(False, True, "pat.lee@ing.example", True)>
    <TestCase(False, True, "rdoe@mail.example", True)>
    <TestCase(False, True, "Robin Doe <rdoe@mail.example>", False)>
    <TestCase(False, False, "Robin Doe <rdoe@mail.example>", True)>
    Public Sub EmailValidationTest(useLegacy As Boolean, useStrict As Boolean, email As String, expectedResult As Boolean)
        Assert.AreEqual(expectedResult, M2Common.Util.IsValidEmail(email, useLegacy, useStrict))
    End Sub

    ''' <summary>
    ''' Resolves the relative path against the current directory, then expects every non-empty line
    ''' to pass with strict mode off.
    ''' </summary>
    <TestCase("..\Tests\TestData\Emails.txt")>
    Public Sub TestEmailsInFile(filePath As String)
        Dim lines As IList(Of String) = Tests.ClientTestHelper.GetLineIntoList(IO.Path.GetFullPath(filePath))
        Assert.IsNotNull(lines)
        Assert.Greater(lines.Count, 0)
        For Each email As String In M2Common.Util.WhereNotEmpty(lines)
            Assert.AreEqual(True, M2Common.Util.IsValidEmail(email, False, False), String.Format("Validation failed for: {0}", email))
        Next
    End Sub

    ''' <summary>
    ''' The same value must print month-first after switching to en-US and day-first after switching
    ''' to en-CA, both on a 12-hour clock.
    ''' </summary>
    <TestCase()>
    Public Sub TestSetDefaultCulture()
        Dim usCulture As New CultureInfo("en-us")
        Dim caCulture As New CultureInfo("en-ca")
        Dim testDate As New DateTime(2016, 1, 2)
        M2Common.Util35.SetDefaultThreadCurrentCulture(usCulture)
        Dim usText As String = testDate.ToString()
        M2Common.Util35.SetDefaultThreadCurrentCulture(caCulture)
        Dim caText As String = testDate.ToString()
        Assert.AreEqual("1/2/2016 12:00:00 AM", usText)
        Assert.AreEqual("02/01/2016 12:00:00 AM", caText)
    End Sub
End Class
