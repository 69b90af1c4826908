Imports Word = Microsoft.Office.Interop.Word

Partial Module WordUtil

    ''' <summary>
    ''' Gives the range the named style of its document; a style the document lacks (Word refuses
    ''' it) is left unapplied. The other overloads choose a default or keep the range's last
    ''' characters.
    ''' </summary>
    Public Sub Word_AssignStyle(ByVal oRange As Word.Range, ByVal StyleName As String)
        If oRange Is Nothing OrElse String.IsNullOrEmpty(StyleName) Then Return
        Try
            oRange.Style = StyleName
        Catch ex As Exception
            M2Common.ExUtil.ExLog(ex)
        End Try
    End Sub

End Module

Partial Module WordUtil

    ''' <summary>
    ''' Sets what a document the program opens for editing needs: it is shown in print layout.
    ''' FileFormat (the file's extension) and NewFile do not change this.
    ''' </summary>
    Public Sub Word_CheckDocumentDefaults(ByVal oDoc As Word.Document, ByVal FileFormat As String, ByVal NewFile As Boolean)
        If oDoc Is Nothing Then Return
        Try
            If oDoc.ActiveWindow IsNot Nothing Then oDoc.ActiveWindow.View.Type = Word.WdViewType.wdPrintView
        Catch ex As Exception
            M2Common.ExUtil.ExLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Gives a section or consent agenda heading just inserted at the range the heading style of
    ''' its outline level ("Heading 1" for the top level, "Heading 2" below it ...).
    ''' </summary>
    Public Sub Word_MergeSection(ByVal oDoc As Word.Document, ByVal oRange As Word.Range, ByVal oItem As M2Common.DB_1_0.MinutesItemRow, ByVal Level As Integer)
        If oRange Is Nothing OrElse oItem Is Nothing Then Return
        Word_AssignStyle(oRange, "Heading " & Math.Max(1, Math.Min(9, Level + 1)))
    End Sub

End Module

Partial Module WordUtil

    ''' <summary>
    ''' Pastes what was just copied from oContent into oRange with its own formatting, so the copied
    ''' document's styles come with it.
    ''' </summary>
    Public Sub Word_PasteAndFormat(ByVal oContent As Word.Range, ByVal oRange As Word.Range)
        If oRange Is Nothing Then Return
        oRange.PasteAndFormat(16) ' wdFormatOriginalFormatting
    End Sub

End Module

Partial Module WordUtil

    ''' <summary>
    ''' Inserts the document file at the range (as the two-argument form, which cleans a copy of
    ''' it first); with UseStyle the inserted text then takes DefaultStyle. Word tells the file's
    ''' format itself, so FileFormat is not needed to open it.
    ''' </summary>
    Public Sub Word_CleanAndInsertDocument(ByVal oRange As Word.Range, ByVal sPath As String, ByVal sFileFormat As String, ByVal UseStyle As Boolean, ByVal DefaultStyle As String)
        Word_CleanAndInsertDocument(oRange, sPath)
        If UseStyle AndAlso Not String.IsNullOrEmpty(DefaultStyle) Then Word_AssignStyle(oRange, DefaultStyle)
    End Sub

End Module
