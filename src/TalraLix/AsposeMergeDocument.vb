' Wraps an Aspose.Words document loaded from a FileToken so its merge fields can be replaced and
' the result written back into the same token. The constructor picks a load format from the
' token's format string. Each ReplaceMergeFields call runs one replacement pass and reports what
' it did. SaveChanges serialises mDoc back into the token in a matching format. Template blocks
' nested under a Templates block are extracted once and exposed by type, and this object is handed
' to each field instance as its IWithTemplateBlocks.
Imports System.IO
Imports Aspose.Words
Imports M2Common
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Enums
Imports System.Text.RegularExpressions
Imports ElteVia.Models.Interfaces.UserAccountInterfaces

Public Class AsposeMergeDocument
    Implements IWithTemplateBlocks, IWithMergeFields


#Region "Member Data"        '////////////////////////////////////////////////////////////////////////////////////////////////

    Private mDoc As Aspose.Words.Document
    ''' <summary>
    ''' Source of the bytes on load and target of SetData on save; its Format decides both the load
    ''' and the save format.
    ''' </summary>
    Private mToken As FileToken

#End Region
#Region "Construction"        '//////////////////////////////////////////////////////////////////////////////////////////////

    Public Sub New(ByVal token As FileToken, ByVal fileHelperService As ILocalFileHelperService)

        mToken = token

        Dim docLoadFormat As Aspose.Words.LoadFormat = Aspose.Words.LoadFormat.Auto
        ' Format is compared lower-cased, so "DOCX" and "docx" behave alike; any other value keeps
        ' LoadFormat.Auto and Aspose detects the format from the stream.
        Select Case mToken.Format.ToLower
            ' Plain text bypasses the Aspose loaders, and Exit Sub skips the stream load below.
            Case "txt" : LoadTextDocument(fileHelperService) : Exit Sub
            Case "rtf" : docLoadFormat = Aspose.Words.LoadFormat.Rtf
            Case "doc" : docLoadFormat = Aspose.Words.LoadFormat.Doc
            Case "docx" : docLoadFormat = Aspose.Words.LoadFormat.Docx
        End Select
        Using memStrm = FileTokenUtil.OpenTokenStream(fileHelperService, token)
            mDoc = New Aspose.Words.Document(memStrm, New Aspose.Words.LoadOptions() With {
                .LoadFormat = docLoadFormat
            }
           )
        End Using
    End Sub

    ''' <summary>
    ''' Reads the whole token as one string with StreamReader's default UTF-8 decoding and BOM
    ''' detection, then writes it into a fresh empty document through a DocumentBuilder.
    ''' </summary>
    Private Sub LoadTextDocument(ByVal fileHelperService As ILocalFileHelperService)
        Using memStrm = FileTokenUtil.OpenTokenStream(fileHelperService, mToken)
            Using strdr As New System.IO.StreamReader(memStrm)
                Dim text = strdr.ReadToEnd
                mDoc = New Aspose.Words.Document()
                Dim builder As New Aspose.Words.DocumentBuilder(mDoc)
                builder.Write(text)
            End Using
        End Using
    End Sub
#End Region
#Region "Replacing Merge Fields"

    Public Function ReplaceMergeFields(ByVal LocalFileHelper As ILocalFileHelperService, ByVal Replacer As MinuteTraqMisc.MergeFieldReplacer) As Enums.MergeFieldReplaceResult Implements IWithMergeFields.ReplaceMergeFields
        ' Text fields are tried first, and the image and hyperlink pass runs only when the text
        ' pass reports NoAction, so one call performs at most one kind of pass.
        Dim result As Enums.MergeFieldReplaceResult = ReplaceTextMergeFields(LocalFileHelper, Replacer)
        If result = Enums.MergeFieldReplaceResult.NoAction Then result = ReplaceImageAndHyperlinkMergeFields(LocalFileHelper, Replacer)
        Return result
    End Function

    Private Function ReplaceTextMergeFields(ByVal LocalFileHelper As ILocalFileHelperService, ByVal Replacer As MinuteTraqMisc.MergeFieldReplacer) As Enums.MergeFieldReplaceResult
        Try
            Dim callback As New ReplacerCallback(Replacer, Me)

            ' Matches an opening brace, one or more characters other than a closing brace, and a
            ' closing brace: "{First}" matches, "{}" does not, and "{a{b}" matches as one field
            ' because only } ends it.
            Dim mergeFieldsRegEx As New Regex("{[^}]+}", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
            Me.mDoc.Range.Replace(mergeFieldsRegEx, callback, False)

            ' Structure change is tested first because the callback sets both flags together when
            ' the replacer alters structure.
            If callback.ChangedDocumentStructure Then Return MinuteTraqMisc.Enums.MergeFieldReplaceResult.ChangedDocumentStructure
            If callback.ReplacedSomething Then Return MinuteTraqMisc.Enums.MergeFieldReplaceResult.Replaced
        Catch ex As MinuteTraqMisc.MergeFieldException
            Throw
        Catch ex As Exception
            Throw New MergeFieldException("Error replacing merge fields", ex)
        End Try
        Return MinuteTraqMisc.Enums.MergeFieldReplaceResult.NoAction
    End Function

    ''' <summary>
    ''' Aspose callback run for each regex match; it hands the match to the MergeFieldReplacer and
    ''' records the outcome in two flags that ReplaceTextMergeFields reads after Range.Replace
    ''' returns.
    ''' </summary>
    Private Class ReplacerCallback
        Implements IReplacingCallback

#Region "Member Data"       '//////////////////////////////////////////////////////////////////////////////////////////////

        Private mReplacer As MinuteTraqMisc.MergeFieldReplacer
        Private mDoc As IWithTemplateBlocks

        Private mReplacedSomething As Boolean
        Private mChangedDocumentStructure As Boolean
#End Region
#Region "Construction"       '////////////////////////////////////////////////////////////////////////////////////////////////

        Public ReadOnly Property ReplacedSomething As Boolean
            Get
                Return mReplacedSomething
            End Get
        End Property

        Public ReadOnly Property ChangedDocumentStructure As Boolean
            Get
                Return mChangedDocumentStructure
            End Get
        End Property

        Public Sub New(ByVal replacer As MinuteTraqMisc.MergeFieldReplacer, ByVal doc As IWithTemplateBlocks)
            mReplacer = replacer
            mDoc = doc
        End Sub
#End Region
#Region "Methods"       '////////////////////////////////////////////////////////////////////////////////////////////////////

        Public Function Replacing(ByVal args As ReplacingArgs) As ReplaceAction Implements IReplacingCallback.Replacing
            Try
                ' When AsposeHelper.CompareRunText rejects the match against its node, nothing is
                ' edited and the pass halts, reported as a structure change.
                If Not AsposeHelper.CompareRunText(args.MatchNode, args.Match.Value) Then
                    mChangedDocumentStructure = True
                    Return ReplaceAction.Stop
                End If

                ' The replacer edits the document itself through AsposeMergeFieldInstance; Stop
                ' after a structure change ends the whole Range.Replace pass.
                Select Case mReplacer.Replace(New AsposeMergeFieldInstance(args, mDoc))
                    Case MergeFieldReplaceResult.Replaced : mReplacedSomething = True
                    Case MergeFieldReplaceResult.ChangedDocumentStructure : mChangedDocumentStructure = True : mReplacedSomething = True : Return ReplaceAction.Stop
                End Select
                ' Skip keeps Aspose from substituting anything itself, since any edit was already
                ' made by the replacer.
                Return ReplaceAction.Skip
            Catch ex As Exception
                Throw New MergeFieldException(args.Match, ex)
            End Try
        End Function

#End Region

    End Class

    Private Function ReplaceImageAndHyperlinkMergeFields(ByVal LocalFileHelper As ILocalFileHelperService, ByVal Replacer As MinuteTraqMisc.MergeFieldReplacer) As Enums.MergeFieldReplaceResult
        Return ReplaceImagesAndHyperlinks(mDoc, Replacer)
    End Function

    ''' <summary>
    ''' Depth-first search that returns at the first node whose result is not NoAction, so each call
    ''' acts on at most one shape or one field run.
    ''' </summary>
    Private Function ReplaceImagesAndHyperlinks(ByVal node As Node, ByVal Replacer As MinuteTraqMisc.MergeFieldReplacer) As Enums.MergeFieldReplaceResult
        ' A shape's result is returned directly, so its children are never searched.
        If node.NodeType = NodeType.Shape Then
            Return ReplaceShapeImages(TryCast(node, Aspose.Words.Drawing.Shape), Replacer)
        End If

        If node.NodeType = NodeType.FieldStart Then
            ' Walks the field's siblings up to its FieldEnd. The first Run containing lower-case
            ' "%7b" has its URL-encoded braces decoded, e.g. "%7bFirst%7d" becomes "{First}", so a
            ' later text pass can match it. "%7B" is not recognised.
            While node IsNot Nothing AndAlso node.NodeType <> NodeType.FieldEnd
                node = node.NextSibling
                Dim textRun As Run = TryCast(node, Run)
                If textRun IsNot Nothing AndAlso textRun.Text.Contains("%7b") Then
                    textRun.Text = textRun.Text.Replace("%7b", "{").Replace("%7d", "}")
                    Return Enums.MergeFieldReplaceResult.Replaced
                End If
            End While
        End If

        Dim composite As CompositeNode = TryCast(node, CompositeNode)
        If composite IsNot Nothing Then
            For Each child As Node In composite.ChildNodes
                Dim childResult As Enums.MergeFieldReplaceResult = ReplaceImagesAndHyperlinks(child, Replacer)
                If childResult <> Enums.MergeFieldReplaceResult.NoAction Then Return childResult
            Next
        End If

        Return Enums.MergeFieldReplaceResult.NoAction
    End Function

    Private Function ReplaceShapeImages(ByVal shape As Aspose.Words.Drawing.Shape, ByVal Replacer As MinuteTraqMisc.MergeFieldReplacer) As Enums.MergeFieldReplaceResult
        Dim instance As New AsposeShapeMergeFieldInstance(shape)
        Return Replacer.Replace(instance)
    End Function
#End Region
#Region "Save Changes"       '////////////////////////////////////////////////////////////////////////////////////////////////

    Public Function SaveChanges(ByVal LocalFileHelper As ILocalFileHelperService) As Enums.MergeDocumentSaveResult Implements IWithMergeFields.SaveChanges
        ' A blank document leaves the token untouched.
        If AsposeHelper.DocumentIsBlank(Me.mDoc) Then Return Enums.MergeDocumentSaveResult.DocumentWasBlank

        ' Formats other than txt, rtf, doc and docx are saved in the binary Doc format.
        Dim docSaveFormat As Aspose.Words.SaveFormat = Aspose.Words.SaveFormat.Doc
        Select Case mToken.Format.ToLower
            Case "txt"
                'for some reason aspose refuses to save txt files as txt... 
                '   better to lose the formatting than fail! (you're unlikely to want to apply it to a txt templte anyway)
                Dim text = mDoc.Range.Text
                Using strm As New MemoryStream()
                    Using writer As New StreamWriter(strm)
                        writer.Write(text)
                    End Using
                    mToken.SetData(strm)
                End Using
                Exit Function
            Case "rtf" : docSaveFormat = Aspose.Words.SaveFormat.Rtf
            Case "doc" : docSaveFormat = Aspose.Words.SaveFormat.Doc
            Case "docx" : docSaveFormat = Aspose.Words.SaveFormat.Docx
        End Select

        Using strm As New MemoryStream()
            mDoc.Save(strm, docSaveFormat)
            mToken.SetData(strm)
        End Using

        Return Enums.MergeDocumentSaveResult.Success
    End Function
#End Region

#Region "Template Blocks"

    Private mBlocks As TemplateBlock()
    Private mLists As TemplateBlock()

#End Region

    ''' <summary>
    ''' Built on first access and cached, so later document edits are not re-read. Only List,
    ''' Template and Var blocks found inside a Templates block are collected, grouped in that order
    ''' for each Templates block.
    ''' </summary>
    Public ReadOnly Property Blocks As TemplateBlock()
        Get
            If mBlocks IsNot Nothing Then Return mBlocks

            Dim blockList As New List(Of TemplateBlock)

            For Each block In AsposeHelper.ExtractBlocks(Me.mDoc, "Templates")
                blockList.AddRange(AsposeHelper.ExtractBlocks(block.Node, "List"))
                blockList.AddRange(AsposeHelper.ExtractBlocks(block.Node, "Template"))
                blockList.AddRange(AsposeHelper.ExtractBlocks(block.Node, "Var"))
            Next

            mBlocks = blockList.ToArray
            Return mBlocks
        End Get
    End Property

    ''' <summary>
    ''' GetTemplates, GetLists and GetVariables each filter the cached Blocks array by block type.
    ''' </summary>
    Public Function GetTemplates() As IEnumerable(Of TemplateBlock) Implements IWithTemplateBlocks.GetTemplates
        Return Me.Blocks.Where(Function(b) b.BlockType = TemplateBlockType.InnerTemplate)
    End Function

    Public Function GetLists() As IEnumerable(Of TemplateBlock) Implements IWithTemplateBlocks.GetLists
        Return Me.Blocks.Where(Function(b) b.BlockType = TemplateBlockType.List)
    End Function

    Public Function GetVariables() As IEnumerable(Of TemplateBlock) Implements IWithTemplateBlocks.GetVariables
        Return Me.Blocks.Where(Function(b) b.BlockType = TemplateBlockType.Variable)
    End Function

End Class
