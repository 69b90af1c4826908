Imports NUnit.Framework
Imports DocumentFormat.OpenXml.Packaging
Imports DocumentFormat.OpenXml.Wordprocessing

''' <summary>
''' The agenda wizard's Import Agenda, as its toolbar runs it, against the stand-in server
''' (MINUTETRAQ_SERVER, else 127.0.0.1:8002): the dialog picks the documents, the server reads the
''' items from the document, and the agenda is saved with them. Needs a display (Xvfb).
''' </summary>
<TestFixture>
Public Class AgendaImportTests

    <OneTimeSetUp>
    Public Sub ConnectToTheServer()
        ClientSession.Connect()
    End Sub

    ''' <summary>The agenda wizard a test opened closes with it, without asking about its changes.</summary>
    <TearDown>
    Public Sub CloseTheAgenda()
        If Main.App.Agenda IsNot Nothing Then Main.App.Agenda.Close(True)
        ClientSession.DoEvents()
    End Sub

    ''' <summary>Writes a Word document of the paragraphs given.</summary>
    Private Shared Function WriteDocument(ByVal sPath As String, ByVal ParamArray sParagraphs As String()) As String
        Using oDoc = WordprocessingDocument.Create(sPath, DocumentFormat.OpenXml.WordprocessingDocumentType.Document)
            oDoc.AddMainDocumentPart().Document = New Document(New Body(From sText In sParagraphs Select New Paragraph(New Run(New Text(sText)))))
        End Using
        Return sPath
    End Function

    <Test>
    Public Sub ImportAgendaReadsTheParagraphsOfThePublicVersionIntoTheAgendaItems()
        ' frmAgenda ImportAgenda: the dialog refuses a missing file and two formats; the agenda keeps the
        ' documents, the server reads the public version's paragraphs into items, and Save keeps them.
        Dim ds As New M2Common.DB
        Dim oMeeting = ds.Meeting.NewMeetingRow
        Dim oType = Main.Data.Cache.MeetingType.Cast(Of M2Common.DB_1_0.MeetingTypeRow).First(Function(t) Not t.Inactive)
        oMeeting.MeetingDate = New Date(2300, 1, 1).AddMinutes(New Random(Guid.NewGuid.GetHashCode).Next(1, 5000000))
        oMeeting.DepartmentID = oType.MeetingGroupID
        oMeeting.MeetingTypeID = oType.MeetingTypeID
        oMeeting.MeetingStatusID = MeetingStatus.Scheduled
        ds.Meeting.AddMeetingRow(oMeeting)
        Dim iMeeting = Main.Data.MeetingUpdate(ds).Meeting(0).MeetingID

        Dim sFolder As String = IO.Path.Combine(IO.Path.GetTempPath(), "AgendaImport" & Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(sFolder)
        Try
            Dim sFull = WriteDocument(IO.Path.Combine(sFolder, "Agenda.docx"), "Call to order", "Closed session", "Adjournment")
            Dim sPublic = WriteDocument(IO.Path.Combine(sFolder, "Agenda Public.docx"), "Call to order", "", "Public comment", "Adjournment")
            Dim sPdf As String = IO.Path.Combine(sFolder, "Agenda Public.pdf")
            IO.File.WriteAllText(sPdf, "%PDF-1.4")

            Main.App.OpenAgenda(0, iMeeting)
            Dim frm As frmAgenda = Main.App.Agenda
            ClientSession.DoEvents()
            ' Every message box (the dialog's refusals, an error of the import) is read and closed.
            Dim oMessages As New List(Of String)
            Using oAnswer As New Timer With {.Interval = 100}
                AddHandler oAnswer.Tick, Sub()
                                             Dim oBox = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso f.GetType.Name.Contains("MessageBox"))
                                             If oBox Is Nothing Then Exit Sub
                                             oMessages.Add(ToolFormsTests.MessageText(oBox))
                                             oBox.Close()
                                         End Sub
                oAnswer.Start()
                ClientSession.OnShown(Of frmAgendaImport)(Sub(f)
                                                               f.txtPathFull.Text = sFull
                                                               f.txtPathPublic.Text = IO.Path.Combine(sFolder, "Missing.docx")
                                                               f.cmdOK.PerformClick()
                                                               f.txtPathPublic.Text = sPdf
                                                               f.cmdOK.PerformClick()
                                                               f.txtPathPublic.Text = sPublic
                                                               f.txtImportingHints.Text = "Section=Consent"
                                                               f.cmdOK.PerformClick()
                                                           End Sub)
                MainWindowCommands.ClickTool(frm.tbForm, "AgendaImport")
                MainWindowCommands.ClickTool(frm.tbForm, "FileSave")
            End Using

            Assert.AreEqual(2, oMessages.Count, String.Join(" | ", oMessages))
            StringAssert.Contains("Missing.docx was not found", oMessages(0))
            StringAssert.Contains("must be in the same file format", oMessages(1))
            Assert.AreEqual(3, frm.dsMain.AgendaItem.Count, "The wizard holds the saved items once.")
            Dim dsSaved = Main.Data.AgendaGet(0, iMeeting)
            Assert.AreEqual("docx", dsSaved.Agenda.Single.FileFormat)
            CollectionAssert.AreEqual({"Call to order", "Public comment", "Adjournment"},
                                      dsSaved.AgendaItem.Cast(Of M2Common.DB_1_0.AgendaItemRow).OrderBy(Function(i) i.Sort).Select(Function(i) i.Title).ToArray())
        Finally
            IO.Directory.Delete(sFolder, True)
        End Try
    End Sub

End Class
