' Turns a file, held either as bytes in a DataRow column or as a path on disk, into document
' content: either its plain text or nodes inserted into an Aspose.Words document. Each public
' entry point builds a helper that records the generator, format, data and path. The content is
' copied into a temp file whose extension matches the format, loaded through AsposeHelper, and the
' temp file is deleted afterwards. Insertion then restyles the new paragraphs and recolors their
' runs to match the surrounding document.
Imports Aspose.Words
Imports TalraLix.Generator
Imports System.Data.SqlClient
Imports System.Drawing
Imports M2Common.M2ManagerTypes
Imports System.IO

Friend Class MergeFileHelper
    Private moGenerator As Generator
    Private msFilePath As String
    Private maFileData As Byte()
    Private msFileFormat As String
    Private msStyle As String = Nothing
    ''' <summary>
    ''' Returns the document text for doc, rtf and txt content. It returns Nothing for an empty
    ''' helper, a missing source file, any other format, or a load failure, which is logged rather
    ''' than thrown.
    ''' </summary>
    Public Shared Function FileDataToString(oGenerator As Generator, oRow As DataRow, sFileDataCol As String, sFileFormatCol As String, sFilePath As String) As String
        Dim oHelper As New MergeFileHelper
        oHelper.moGenerator = oGenerator
        If Not oRow.IsNull(sFileFormatCol) Then oHelper.msFileFormat = oRow(sFileFormatCol)
        ' Unlike the DataRow constructor, the path is used only when the data column is null, so
        ' byte data always wins here.
        If Not oRow.IsNull(sFileDataCol) Then oHelper.maFileData = oRow(sFileDataCol) Else oHelper.msFilePath = sFilePath

        ' Clearing the format makes IsEmpty true when there is neither data nor a path.
        If M2Common.Util.Empty(oHelper.maFileData) AndAlso M2Common.Util.Empty(oHelper.msFilePath) Then oHelper.msFileFormat = Nothing

        If oHelper.IsEmpty Then
            Return Nothing
        Else
            Dim sTempFile = oGenerator.FileRetriever.CreateTempFile(".tmp", "FileDataToString")
            ' The extension is swapped so the loader sees the real format; for example a format of
            ' "rtf" turns x.tmp into x.rtf.
            Dim sTempFileRenamed = sTempFile.Replace(".tmp", "." & oHelper.msFileFormat)
            If Not oHelper.IsPath Then
                M2Common.Util.WriteBinaryFile(sTempFile, oHelper.maFileData)
                File.Move(sTempFile, sTempFileRenamed)
            Else
                ' The copy goes to the renamed name, so the .tmp file created by CreateTempFile is
                ' removed first.
                If File.Exists(sTempFile) Then File.Delete(sTempFile)
                ' This return comes before the Try, so no temp file is left behind when the source
                ' is missing.
                If Not File.Exists(oHelper.msFilePath) Then Return Nothing
                File.Copy(oHelper.msFilePath, sTempFileRenamed)
            End If
            Try
                Select Case oHelper.msFileFormat.ToLower
                    Case "doc", "rtf", "txt"
                        Return AsposeHelper.LoadDocument(sTempFileRenamed).Range.Text
                    Case Else
                        Return Nothing
                End Select
            Catch ex As Exception
                Call M2Common.ExUtil.ExLog(ex, M2Common.MTErrorLevel.Error, True)
                Return Nothing
            Finally
                ' Cleanup always runs, and a failed delete is swallowed so it cannot replace the
                ' returned text or hide an earlier error.
                If File.Exists(sTempFileRenamed) Then
                    Try
                        File.Delete(sTempFileRenamed)
                    Catch
                    End Try
                End If
            End Try
        End If
    End Function
    ''' <summary>
    ''' Inserts file content taken from a DataRow, optionally with a path, at oNode and returns the
    ''' inserted nodes, or an empty list.
    ''' </summary>
    Public Shared Function InsertFileData(oGenerator As Generator, oNode As Node, oModifiers As List(Of String),
                                           fUseStyle As Boolean, sStyle As String, oRow As DataRow, FileDataCol As String, FileFormatCol As String, Optional Path As String = Nothing) As List(Of Node)
        Dim helper = New MergeFileHelper(oGenerator, oNode, oModifiers, fUseStyle, sStyle, oRow, FileDataCol, FileFormatCol, Path)
        Return InsertFileDataNodes(helper, oNode, oModifiers, fUseStyle, sStyle)
    End Function
    ''' <summary>
    ''' Inserts the file at Path; the format is derived from the path itself.
    ''' </summary>
    Public Shared Function InsertFileData(oGenerator As Generator, oNode As Node, oModifiers As List(Of String),
                                           fUseStyle As Boolean, sStyle As String, Path As String) As List(Of Node)
        Dim helper = New MergeFileHelper(oGenerator, oNode, oModifiers, fUseStyle, sStyle, Path)
        Return InsertFileDataNodes(helper, oNode, oModifiers, fUseStyle, sStyle)
    End Function
    ''' <summary>
    ''' Restyles the inserted paragraphs. With CleanFormat, each one is reset to the enclosing
    ''' paragraph's style, or to the document's Normal style if there is none. Otherwise the parent
    ''' paragraph's style is applied when it is not Normal, or else the helper's style when useStyle
    ''' is set. Finally, runs with zero color components take the chosen style's font color.
    ''' </summary>
    Private Shared Function InsertFileDataNodes(helper As MergeFileHelper, node As Node, modifiers As List(Of String), useStyle As Boolean, style As String) As List(Of Node)
        Dim nodes = helper.InsertData(node, modifiers)

        ' A Nothing result comes from an empty helper and is turned into an empty list for
        ' callers.
        If nodes Is Nothing Then Return New List(Of Node)
        Dim nodeStyle As Style = Nothing
        Dim insertStyle As Style = Nothing
        If modifiers.Contains("CleanFormat") Then
            Dim para = AsposeHelper.GetAncestorParagraph(node)
            If para IsNot Nothing AndAlso
                        para.ParagraphFormat IsNot Nothing AndAlso
                        para.ParagraphFormat.Style IsNot Nothing Then
                insertStyle = para.ParagraphFormat.Style
            Else
                insertStyle = node.Document.Styles("Normal")
            End If
            ' Returning here also skips the color pass below.
            If insertStyle Is Nothing Then Return nodes
            For Each o In nodes
                Dim insertPara = TryCast(o, Paragraph)
                If insertPara IsNot Nothing Then
                    AsposeHelper.DocumentResetStyle(insertPara, insertStyle)
                End If
            Next
        Else
            Dim paraNode = TryCast(node.ParentNode, Paragraph)
            If paraNode IsNot Nothing Then nodeStyle = paraNode.ParagraphFormat.Style
            If nodeStyle IsNot Nothing AndAlso Not nodeStyle.Name = "Normal" Then
                insertStyle = nodeStyle
            Else If Not M2Common.Util.Empty(helper.msStyle) Then
                If useStyle Then insertStyle = node.Document.Styles(helper.msStyle)
            End If
            If insertStyle IsNot Nothing Then
                For Each o In nodes
                    Dim para = TryCast(o, Paragraph)
                    If para IsNot Nothing Then
                        AsposeHelper.DocumentApplyStyle(para, insertStyle)
                    End If
                Next
            End If
        End If
        ' Major hack here to handle difference of default color of paragraphs inserted via file vs those inserted via style.
        ' While font color is different, set the color to the common node font color.
        For Each o In nodes
            Dim para = TryCast(o, Paragraph)
            If para IsNot Nothing Then
                ' When no style was chosen, the colors are matched to the document's Normal style.
                If insertStyle Is Nothing Then insertStyle = o.Document.Styles("Normal")
                Dim insertColor As Color = insertStyle.Font.Color
                For Each oInline As Run In para.Runs
                    Dim runColor = oInline.Font.Color
                    ' A run counts as unset when R, G and B are all 0; for example a 0,0,0 run
                    ' under a style with a blue font becomes blue.
                    If runColor.R = 0 AndAlso runColor.G = 0 AndAlso runColor.B = 0 Then oInline.Font.Color = insertColor
                Next
            End If
        Next
        Return nodes
    End Function
    ''' <summary>
    ''' Loads the content from a temp file and hands it to the generator's InsertDocument, passing
    ''' whether the Inline modifier is present. Unsupported formats throw NotImplementedException.
    ''' Errors are logged and then rethrown, unlike FileDataToString, which swallows them.
    ''' </summary>
    Private Function InsertData(oNode As Node, oModifiers As List(Of String)) As List(Of Node)
        If IsEmpty Then Return Nothing

        Dim sTempFile As String = ""
        Dim sTempFileRenamed As String = ""
        sTempFile = moGenerator.FileRetriever.CreateTempFile(".tmp", "InsertData")
        sTempFileRenamed = sTempFile.Replace(".tmp", "." & msFileFormat)

        ' A non-empty path takes precedence over byte data when both are set.
        If Not IsPath Then
            If M2Common.Util.Empty(maFileData) Then
                Return New List(Of Node)
            End If
            M2Common.Util.WriteBinaryFile(sTempFile, maFileData)
            IO.File.Move(sTempFile, sTempFileRenamed)
        Else
            If IO.File.Exists(sTempFile) Then IO.File.Delete(sTempFile)
            If Not IO.File.Exists(msFilePath) Then
                Return New List(Of Node)
            End If
            IO.File.Copy(msFilePath, sTempFileRenamed)
        End If

        Try
            Select Case msFileFormat.ToLower
                Case "doc", "rtf", "txt"
                    Dim oDoc = AsposeHelper.LoadDocument(sTempFileRenamed)
                    Return moGenerator.InsertDocument(oDoc, oNode, oModifiers.Contains("Inline"), True)
                Case Else
                    Throw New NotImplementedException()
            End Select
        Catch ex As Exception
            Call M2Common.ExUtil.ExLog(ex, M2Common.MTErrorLevel.Error, True)
            ' The temp file is still removed by the Finally block before the exception leaves this
            ' method.
            Throw ex
        Finally
            If IO.File.Exists(sTempFileRenamed) Then
                Try
                    IO.File.Delete(sTempFileRenamed)
                Catch
                End Try
            End If
        End Try
    End Function
    ''' <summary>
    ''' Used only by FileDataToString, which fills the fields itself.
    ''' </summary>
    Private Sub New()
    End Sub
    ' Data from DataRow
    Private Sub New(oGenerator As Generator, oNode As Node, oModifiers As List(Of String),
                                           fUseStyle As Boolean, sStyle As String, oRow As DataRow, FileDataCol As String, FileFormatCol As String, Optional Path As String = Nothing)
        If Not oModifiers.Contains("NoStyle") Then msStyle = sStyle
        moGenerator = oGenerator
        If Not oRow.IsNull(FileFormatCol) Then Me.msFileFormat = oRow(FileFormatCol)
        If Not oRow.IsNull(FileDataCol) Then Me.maFileData = oRow(FileDataCol)
        ' Both data and a path can be kept here; IsPath then makes InsertData read from the path.
        If Not M2Common.Util.Empty(Path) Then Me.msFilePath = Path
        If M2Common.Util.Empty(Me.maFileData) AndAlso M2Common.Util.Empty(Me.msFilePath) Then Me.msFileFormat = Nothing
    End Sub
    ' Path is specified
    Private Sub New(oGenerator As Generator, oNode As Node, oModifiers As List(Of String),
                fUseStyle As Boolean, sStyle As String, Path As String)
        If Not oModifiers.Contains("NoStyle") Then msStyle = sStyle
        moGenerator = oGenerator
        msFilePath = Path
        ' The format comes from the path rather than from a column.
        msFileFormat = M2Common.Util.GetFileFormat(Path)
    End Sub
    Public ReadOnly Property IsPath() As Boolean
        Get
            Return Not M2Common.Util.Empty(Me.msFilePath)
        End Get
    End Property
    Public ReadOnly Property IsEmpty() As Boolean
        Get
            ' True when the format is missing, or when there is neither byte data nor a path.
            Return M2Common.Util.Empty(Me.msFileFormat) OrElse (M2Common.Util.Empty(Me.maFileData) AndAlso M2Common.Util.Empty(Me.msFilePath))
        End Get

    End Property
End Class
