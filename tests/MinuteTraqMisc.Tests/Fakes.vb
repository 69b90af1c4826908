' Implements the program's file-location, record, merge-field and outline interfaces with plain
' objects and a temp folder, for use by the tests. TempFolderFileHelper maps every requested path
' under one unique Root folder and deletes that folder on Dispose. The file-token tests create one
' in SetUp, install it as TestHelper.LocalFileService and dispose it in TearDown. RecordWithFile
' holds the single DataFile that tokens are made from. TextMergeField finds the first braced field
' in a string and rewrites that string in place. OutlineNode builds agenda trees whose children
' point back at their parent.
Imports System.IO
Imports System.Text.RegularExpressions
Imports MinuteTraqMisc.Enums

''' <summary>
''' Test support: the stand-ins the tests hand to the code under test (a data folder under the
''' temp directory, an outline node, a merge field found in a text, an owner of one file).
''' </summary>
Public Class TempFolderFileHelper
    Implements ILocalFileHelperService, IDisposable

    ''' <summary>
    ''' Each instance gets its own folder, because a new Guid formatted with "N" (32 hex digits, no
    ''' hyphens) makes the name unique, so tests never share files.
    ''' </summary>
    Public ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "mtmisc-" & Guid.NewGuid.ToString("N"))

    ''' <summary>
    ''' Root is created at once, so the path methods below can return file paths without making
    ''' folders first; only GetDataFolder creates a subfolder.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(Root)
    End Sub

    ''' <summary>
    ''' Files go flat into Root, named type_id.format; for example ResolutionBody, 42 and "txt" give
    ''' ResolutionBody_42.txt under Root. Nothing is created here, so tests write the file
    ''' themselves before a token looks for it.
    ''' </summary>
    Public Function GetDataFilePath(fileType As DataFileType, id As Long, format As String) As String Implements ILocalFileHelperService.GetDataFilePath
        Return Path.Combine(Root, fileType.ToString & "_" & id & "." & format)
    End Function

    ''' <summary>
    ''' Gives one subfolder of Root for each file type, creating it if absent; the folder depends
    ''' only on the type. The trailing separator lets callers append a file name directly, as the
    ''' big-file test does.
    ''' </summary>
    Public Function GetDataFolder(fileType As DataFileType, id As Long) As String Implements ILocalFileHelperService.GetDataFolder
        Dim folder As String = Path.Combine(Root, fileType.ToString)
        Directory.CreateDirectory(folder)
        Return folder & Path.DirectorySeparatorChar
    End Function

    Public Function GetEncoderProfileFileInfo(profile As MediaEncoderPreset) As FileInfo Implements ILocalFileHelperService.GetEncoderProfileFileInfo
        Return New FileInfo(Path.Combine(Root, profile.ToString & ".prx"))
    End Function

    Public Function GetLogsFolder() As String Implements ILocalFileHelperService.GetLogsFolder
        Return Root
    End Function

    Public Function GetTempFilePath(fileName As String) As String Implements ILocalFileHelperService.GetTempFilePath
        Return Path.Combine(Root, fileName)
    End Function

    ''' <summary>
    ''' Adds the format as an extension; the upload test relies on ("upload1", "pdf") naming
    ''' upload1.pdf under Root, which matches the token's Value and Format.
    ''' </summary>
    Public Function GetTempFilePath(fileName As String, format As String) As String Implements ILocalFileHelperService.GetTempFilePath
        Return Path.Combine(Root, fileName & "." & format)
    End Function

    Public Function GetWebRootPath() As String Implements ILocalFileHelperService.GetWebRootPath
        Return Root
    End Function

    ''' <summary>
    ''' Deletes Root and everything under it, including logs and web-root files; the Exists check
    ''' makes a second Dispose harmless.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If Directory.Exists(Root) Then Directory.Delete(Root, True)
    End Sub
End Class

''' <summary>
''' A record holding one file of one type, as records of the program do.
''' </summary>
Public Class RecordWithFile
    Implements IWithFile

    Public Property ID As Long Implements IEntity.ID
    Public File As DataFile

    ''' <summary>
    ''' Returns the held file only when its type matches the type asked for, so a request for any
    ''' other type sees no file.
    ''' </summary>
    Public Function GetDataFile(dataFileType As DataFileType) As DataFile Implements IWithFile.GetDataFile
        If File IsNot Nothing AndAlso File.DataFileType = dataFileType Then Return File
        Return Nothing
    End Function

    Public Sub SetDataFile(file As DataFile) Implements IWithFile.SetDataFile
        Me.File = file
    End Sub

    Public Function SupportedDataFileTypes() As DataFileType() Implements IWithFile.SupportedDataFileTypes
        Return {DataFileType.ResolutionBody}
    End Function
End Class

''' <summary>
''' A merge field as a document finds it: "{Name.Part:Modifier:Modifier}" in a text.
''' </summary>
Public Class TextMergeField
    Implements IMergeFieldInstance

    ''' <summary>
    ''' Public, and rewritten by ReplaceText, so after a replacement it holds the merged text that
    ''' the tests read back.
    ''' </summary>
    Public Document As String
    Private ReadOnly mMatch As Match

    Public Sub New(document As String)
        Me.Document = document
        ' Only the first "{...}" in the text is matched, and only once, here. Group 1 is
        ' everything between the braces and cannot itself contain "}"; with no braces the match
        ' fails and group 1 is empty.
        mMatch = Regex.Match(document, "\{([^}]*)\}")
    End Sub

    Public ReadOnly Property Match As Match Implements IMergeFieldInstance.Match
        Get
            Return mMatch
        End Get
    End Property

    Public ReadOnly Property Name As String() Implements IMergeFieldInstance.Name
        Get
            ' Takes the part before the first colon and splits it on dots, so
            ' "{EXT-Clerk.Name:Upper}" gives {"EXT-Clerk", "Name"}.
            Return mMatch.Groups(1).Value.Split(":"c)(0).Split("."c)
        End Get
    End Property

    Public ReadOnly Property Modifiers As String() Implements IMergeFieldInstance.Modifiers
        Get
            ' Takes every colon-separated piece after the first, in order: the same field gives
            ' {"Upper"}, and a field without a colon gives an empty array.
            Return mMatch.Groups(1).Value.Split(":"c).Skip(1).ToArray
        End Get
    End Property

    Public Function ReplaceText(replacement As MergeFieldReplacement) As MergeFieldReplaceResult Implements IMergeFieldInstance.ReplaceText
        ' Cuts out the matched span, braces included, and inserts the replacement text at the same
        ' index, so the text before and after the field is kept; positions come from the match
        ' made at construction.
        Document = Document.Remove(mMatch.Index, mMatch.Length).Insert(mMatch.Index, replacement.Text)
        Return MergeFieldReplaceResult.Replaced
    End Function
End Class

''' <summary>
''' A node of an agenda outline.
''' </summary>
Public Class OutlineNode
    Implements IOutlineItem

    ''' <summary>
    ''' Children are kept in insertion order, and AddChild and RemoveChild keep each child's Parent
    ''' in step with this list.
    ''' </summary>
    Private ReadOnly mChildren As New List(Of IOutlineItem)

    Public Sub New(id As Long, type As MinutesItemType, order As Short, title As String, Optional format As OutlineFormatInfo = Nothing)
        Me.ID = id
        ItemType = type
        RelativeSortOrder = order
        OverrideTitle = title
        ' A missing format becomes an OutlineFormatInfo of three Nothings, so FormatInfo is never
        ' Nothing for callers.
        FormatInfo = If(format, New OutlineFormatInfo(Nothing, Nothing, Nothing))
    End Sub

    ''' <summary>
    ''' Returns the parent, not the child, so calls can be chained to give one node several children
    ''' in a single expression.
    ''' </summary>
    Public Function Add(child As OutlineNode) As OutlineNode
        AddChild(child)
        Return Me
    End Function

    Public Property ID As Long Implements IEntity.ID
    Public Property Name As String Implements INamedItem.Name
    ''' <summary>
    ''' The node reports itself as an agenda item, accepts only a resolution as its single child,
    ''' and files clerk comments under the AgendaItem data file type.
    ''' </summary>
    Public ReadOnly Property TableType As M2Table Implements IEntityWithTable.TableType
        Get
            Return M2Table.AgendaItem
        End Get
    End Property
    Public Property StartTime As Date? Implements IHasTimestamp.StartTime
    Public Property Duration As Integer? Implements IHasTimestamp.Duration
    Public Property MediaPosition As Decimal? Implements IHasTimestamp.MediaPosition
    Public Property Child As INamedItem Implements IWithSingleNamedChild.Child
    Public ReadOnly Property SupportedTableTypes As M2Table() Implements IWithSingleNamedChild.SupportedTableTypes
        Get
            Return {M2Table.Resolution}
        End Get
    End Property
    Public Property OverrideTitle As String Implements IOutlineItem.OverrideTitle
    Public ReadOnly Property ItemType As MinutesItemType Implements IOutlineItem.ItemType
    Public Property Parent As IOutlineItem Implements IOutlineItem.Parent
    Public ReadOnly Property Children As IEnumerable(Of IOutlineItem) Implements IOutlineItem.Children
        Get
            Return mChildren
        End Get
    End Property
    Public Property SpeakerSignupPolicy As SpeakerSignupPolicy? Implements IOutlineItem.SpeakerSignupPolicy
    Public Property IsSpeakerSignupDefault As Boolean Implements IOutlineItem.IsSpeakerSignupDefault
    Public Property RelativeSortOrder As Short Implements IOutlineItem.RelativeSortOrder
    Public Property GlobalSortOrder As Short Implements IOutlineItem.GlobalSortOrder
    Public ReadOnly Property FormatInfo As OutlineFormatInfo Implements IOutlineItem.FormatInfo
    Public Property ClerkComments As DataFile Implements IOutlineItem.ClerkComments
    Public ReadOnly Property ClerkCommentsDataFileType As DataFileType Implements IOutlineItem.ClerkCommentsDataFileType
        Get
            Return DataFileType.AgendaItem
        End Get
    End Property
    Public ReadOnly Property WasRemoved As Boolean Implements IOutlineItem.WasRemoved

    Public Sub AddChild(child As IOutlineItem) Implements IOutlineItem.AddChild
        ' Parent is set before the child is added, so the child already points at this node once
        ' it appears in Children.
        child.Parent = Me
        mChildren.Add(child)
    End Sub

    Public Sub RemoveChild(child As IOutlineItem) Implements IOutlineItem.RemoveChild
        ' Removes the child first, then clears its Parent; a node that is not in the list still
        ' has its Parent cleared.
        mChildren.Remove(child)
        child.Parent = Nothing
    End Sub

    Public Sub Remove() Implements IOutlineItem.Remove
        ' A root node, which has no Parent, is left as it is.
        If Parent IsNot Nothing Then Parent.RemoveChild(Me)
    End Sub

    Public Sub SetDoNotNumber(value As Boolean) Implements IOutlineItem.SetDoNotNumber
    End Sub

    Public Sub SetOutlineFormat(value As OutlineFormat) Implements IOutlineItem.SetOutlineFormat
    End Sub

    Public Sub SetContinousNumbering(value As Boolean) Implements IOutlineItem.SetContinousNumbering
    End Sub
End Class
