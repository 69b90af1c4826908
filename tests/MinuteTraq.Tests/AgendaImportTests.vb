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
    Inherits ClientSessionFixture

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
        Dim iMeeting = ClientSession.SaveMeeting(New Date(2300, 1, 1).AddMinutes(New Random(Guid.NewGuid.GetHashCode).Next(1, 5000000))).MeetingID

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
            Dim oMessages = ClientSession.AnswerMessageBoxes(DialogResult.OK)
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
            ClientSession.ClickTool(frm.tbForm, "AgendaImport")
            ClientSession.ClickTool(frm.tbForm, "FileSave")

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
