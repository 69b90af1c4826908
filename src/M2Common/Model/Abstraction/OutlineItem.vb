Option Compare Text

Imports M2Common.Model.Abstraction

Namespace Model.Abstraction
''' <summary>
''' Represents a single item in a minutes outline. Contains all the data needed to render out the item into the summary outline.
''' </summary>
Public Class OutlineItem
    Implements IWithSingleChild, IMergeable(Of OutlineItem), IOutlineNode

#Region "IMergeable"
    Public Function IsSameItem(other As IMergeable(Of OutlineItem)) As Boolean Implements IMergeable(Of OutlineItem).IsSameItem
        ' Identity is by ID alone, so two items with the same ID are treated as the same item
        ' whatever their other fields hold.
        Return Me.ID = other.Value.ID
    End Function

    Public Function MergeNewValue(other As IMergeable(Of OutlineItem)) As IMergeable(Of OutlineItem) Implements IMergeable(Of OutlineItem).MergeNewValue
        ' The incoming item replaces this one wholesale, and no fields are combined.
        Return other
    End Function

    Public ReadOnly Property Value As OutlineItem Implements IMergeable(Of OutlineItem).Value
        Get
            Return Me
        End Get
    End Property

    Public Property WasDeleted As Boolean Implements IMergeable(Of OutlineItem).WasDeleted
#End Region

    Public Property ID As Long Implements IOutlineNode.ID
    Public Property Title As String
    ''' <summary>
    ''' The ToDoc decides which URL should be in the resulting outline. It might not be the same URL as originally designated in the minutes, 
    ''' if an attachment or the minutes acceptance document is included in the outline. 
    ''' When a resolution is included, a related button on its row determines which version is linked to: minutes agenda, minutes.
    ''' </summary>
    Public Property URL As String
    Public Property ItemNumFormatted As String
    Public Property ItemNum As String
    Public Property PageNumbers As List(Of PageNumber)
    Public Property VideoSeekTime As Nullable(Of Decimal)
    ''' <summary>
    ''' Used for anything that has a ActionItemID field, where this might not match the agenda item ID.
    ''' </summary>
    Public Property ReferencedItem As TypedLookup

    ''' <summary>
    ''' Used for newly inserted child items. Ignored if using a hierarchical renderer (where the outline has already been hooked up)
    ''' </summary>
    Public Property ChildItems As New List(Of OutlineItem)
    ''' <summary>
    ''' StringEnumConverter writes the member name to JSON, so renaming MinutesItemType members
    ''' changes the serialized data.
    ''' </summary>
    <Newtonsoft.Json.JsonConverter(GetType(Newtonsoft.Json.Converters.StringEnumConverter))>
    Public Property ItemType As MinutesItemType
    Public Property ParentItemID As Long? Implements IOutlineNode.ParentItemID
    Public Property Position As Short

    ''' <summary>
    ''' Returns just the last part of the item number split by a period or other separator.
    ''' </summary>
    ''' <remarks>Returns "5" for a sub-sub-sub-sub-section numbered "1.2.3.4.5"</remarks>
    Public ReadOnly Property ItemNumDirect(Optional separator As Char = "."c) As String
        Get
            ' "1.2.3" gives "3", and a number with no separator comes back whole.
            Return Util.Ne(Me.ItemNumFormatted, "").Split(separator).LastOrDefault()
        End Get
    End Property

    ''' <summary> Returns item num with trailing "." (assuming there's a parent).
    ''' </summary>
    Public ReadOnly Property OutlineNumWithSeparator As String
        Get
            Dim outlineNum = Me.ItemNumDirect()
            ' An empty number gives String.Empty rather than a lone ". ". Otherwise the result
            ' carries a trailing space, for example "5. ".
            If Util.Empty(outlineNum) Then Return String.Empty
            Return outlineNum & ". "
        End Get
    End Property

#Region "Support for AddStickyNote job"
    ReadOnly Property SupportsStickyNotes As Boolean
        Get
            Select Case ItemType
                Case MinutesItemType.Resolution, MinutesItemType.PublicHearing, MinutesItemType.MinutesAcceptance,
                    MinutesItemType.Communication, MinutesItemType.Attachment
                    Return True
                Case Else
                    Return False
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Note: Used by the AddStickyNote job
    ''' </summary>
    Public Function GetConsentAgenda(root As Abstraction.OutlineRoot) As OutlineItem
        ' Only Section parents are climbed through. Any other item type, or a parent that is not
        ' an OutlineItem such as the root, ends the search with Nothing.
        Dim MaybeSection = TryCast(root.GetItemParent(Me), OutlineItem)
        If MaybeSection Is Nothing Then Return Nothing

        If MaybeSection.ItemType = MinutesItemType.ConsentAgenda Then Return MaybeSection

        If MaybeSection.ItemType = MinutesItemType.Section Then
            ' Consent agenda may be inside a section.
            Return MaybeSection.GetConsentAgenda(root)
        End If

        Return Nothing
    End Function
#End Region

#Region "IOutlineNode"
    Public Function GetParent(root As OutlineRoot) As IOutlineNode Implements IOutlineNode.GetParent
        Return root.GetItemParent(Me)
    End Function

    Public Function GetSiblingOrder(parent As IOutlineNode) As Integer Implements IOutlineNode.GetSiblingOrder
        ' Returns 0 both for the first child and when this item is not found, so 0 does not prove
        ' membership. Matching is by ID, so duplicate IDs give the first index.
        If parent Is Nothing Then Return 0
        If Util.IsEmpty(parent.Children) Then Return 0

        For i = 0 To parent.Children.Length - 1
            If parent.Children(i).ID = Me.ID Then Return i
        Next

        Return 0
    End Function

    Public Property Child As IDataRow Implements IWithSingleChild.Child
        Get
            Return ReferencedItem
        End Get
        Set(value As IDataRow)
            ' Child has no storage of its own. Setting it replaces ReferencedItem with the
            ' ToTypedLookup result, and that result is what Child reads back.
            ReferencedItem = MappingHelper.ToTypedLookup(Of IDataRow)(value)
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Note: Outline could represent minutes acceptance. Called by ImportMeetingFinishedmodified.
    ''' </summary>
    Public Function GetPageNumber(version As AgendaMinutesType) As Integer
        ' An Appendix page number wins over an Outline page number for the same version, and 0
        ' means neither exists. PageNumbers has no initializer, so it must be set before this or
        ' IsInAppendix is called.
        Dim pageNumAppendix = PageNumbers.FirstOrDefault(Function(p) p.Version = version AndAlso p.DocumentPart = DocumentPart.Appendix)
        If pageNumAppendix IsNot Nothing Then Return pageNumAppendix.PageNum

        Dim pageNum = PageNumbers.FirstOrDefault(Function(p) p.Version = version AndAlso p.DocumentPart = DocumentPart.Outline)
        If pageNum IsNot Nothing Then Return pageNum.PageNum

        Return 0
    End Function

    ''' <summary>
    ''' Is item part of a legislative item's appendix in the version specified (agenda or minutes).
    ''' </summary>
    Public Function IsInAppendix(version As AgendaMinutesType) As Boolean
        Return PageNumbers.FirstOrDefault(Function(p) p.Version = version AndAlso p.DocumentPart = DocumentPart.Appendix) IsNot Nothing
    End Function

    ReadOnly Property SupportedTableTypes As M2Table() Implements IWithSingleChild.SupportedTableTypes
        Get
            Return {M2Table.Attachment, M2Table.Communication, M2Table.PublicHearing, M2Table.Resolution, M2Table.Minutes}
        End Get
    End Property

    ReadOnly Property TotalItemCount As Int32
        Get
            ' A deleted item counts as 0 together with its whole subtree. Take a live item with
            ' two live children, one of which has a deleted child: it counts 1 + 1 + 1 + 0 = 3.
            If Me.WasDeleted Then Return 0
            Return 1 + Util.Ne(Me.ChildItems).Sum(Function(o) o.TotalItemCount)
        End Get
    End Property

    Public Overrides Function ToString() As String
        Return "#" & Me.ID & " " & Me.ItemNumFormatted & " " & Me.Title
    End Function

    Private Property Children As OutlineItem() Implements IOutlineNode.Children
        Get
            ' Each read builds a new array, so changes to the returned array never reach
            ' ChildItems. The setter replaces the list and throws if given Nothing.
            Return ChildItems.ToArray()
        End Get
        Set(value As OutlineItem())
            ChildItems = value.ToList()
        End Set
    End Property

    Private ReadOnly Property IsRoot As Boolean Implements IOutlineNode.IsRoot
        Get
            Return False
        End Get
    End Property
End Class

''' <summary>
''' Represents a template, usually used when searching for templates for a given context.
''' </summary>
Public Class TemplateUsage
    ''' <summary>
    ''' Determines whether TemplateType refers to a template suitable for a new document/pdf or for inserting into an existing document.
    ''' </summary>
    Private mKind As TemplateKind = TemplateKind.Default

    ''' <summary>
    ''' Optional.
    ''' </summary>
    <Newtonsoft.Json.JsonConverter(GetType(Newtonsoft.Json.Converters.StringEnumConverter))>
    Public Property TemplateType As TemplateType
    ''' <summary>
    ''' Optional. Can be filtered by the increasingly-useless report name field.
    ''' </summary>
    Public Property ReportNames As List(Of String)

    ''' <summary>Optional. Can be filtered to legifile templates for a particular category.
    ''' </summary>
    Public Property LegiFileType As LegiFileTypeLookup

    Public Property UseStrictTemplateTypeMatching As Boolean

    Sub New()
    End Sub

    Sub New(templateType As TemplateType)
        Me.TemplateType = templateType
    End Sub

    Sub New(templateType As TemplateType, linkText As String)
        Me.TemplateType = templateType
        Me.Kind = TemplateKind.LanguageGuideTemplate

        ' linkText must not be Nothing and, when it has a ":", it must also have a "#", or
        ' Substring(0, -1) throws. For example, "x:A, B>#1" is cut to "x:A, B>", then to "A, B",
        ' and gives ReportNames {"A", "B"}.
        If linkText.Contains(":") Then
            linkText = linkText.Substring(0, linkText.LastIndexOf("#"))
            Dim reportNameStr = linkText.Substring(linkText.IndexOf(":") + 1).TrimEnd(">"c)
            Me.ReportNames = reportNameStr.Split(","c).Select(Function(str) str.Trim()).ToList()
        End If
    End Sub

    Function GetTemplatesForUsage(templates As IEnumerable(Of ITemplate)) As IEnumerable(Of ITemplate)
        Return templates.Where(Function(o) o.MatchesUsage(Me))
    End Function

    Function GetDropdownFilter(templates As IEnumerable(Of ITemplate)) As String
        Dim templatesForUsage = GetTemplatesForUsage(templates).ToArray()
        ' Falls back to "0" so the IN list is never empty. Template IDs 3 and 7 give
        ' "Inactive=False AND TemplateID IN (3,7)".
        Dim templateIdList = If(templatesForUsage.Length > 0, Util.StringJoin(templatesForUsage.Select(Function(t) t.ID.ToString()), ","), "0")
        Return "Inactive=False AND TemplateID IN (" & templateIdList & ")"
    End Function

    ''' <summary>
    ''' Used when importing templates into the new template list.
    ''' </summary>
    Public Function AllowedTemplateTypes(Optional IncludeEnhancedType As Boolean = True) As IEnumerable(Of M2Common.TemplateType)
        Dim res As New List(Of M2Common.TemplateType)

        ' Comparing with Nothing tests for the enum's zero value, so a TemplateType whose value is
        ' zero counts as unset. A set TemplateType returns early, so Kind and IncludeEnhancedType
        ' are ignored.
        If Me.TemplateType <> Nothing Then
            ' Only look at the specific TemplateType set; do not include strictly compatible types.
            res.Add(Me.TemplateType)
            ' A NewMinutesMotion usage also admits NewMinutesStatement templates.
            If Me.TemplateType = M2Common.TemplateType.NewMinutesMotion Then
                ' Don't need two Motion language templates (one shows in both minutes motions and statements).
                res.Add(M2Common.TemplateType.NewMinutesStatement)
            End If
            Return res
        End If

        ' A Kind not listed here, such as Default with no TemplateType, returns an empty list.
        Select Case Me.Kind
            Case TemplateKind.NewTemplate
                res.Add(M2Common.TemplateType.NewLegislativeFile) ' Agenda item body and minutes motion/statement location​ = Legislative File template

            Case TemplateKind.LanguageGuideTemplate
                res.Add(M2Common.TemplateType.NewLegislativeBody)
                res.Add(M2Common.TemplateType.NewLegislativeComments)
                res.Add(M2Common.TemplateType.NewLegislativeDiscussion)
                res.Add(M2Common.TemplateType.NewMinutesMotion)
                res.Add(M2Common.TemplateType.NewMinutesStatement)

            Case TemplateKind.GeneratingTemplate
                ' Only add header templates + those to be used to insert into documents that may have no IDs. 
                ' Don't want to add those to be inserted into existing record, minutes, meeting-related docs.

                ' Header templates (need two agenda templates: normal agenda headerto be inserted in generating agenda jobs, extended agenda header to be inserted in extended agenda and notice of meeting)
                res.Add(M2Common.TemplateType.HeaderAgenda)
                res.Add(M2Common.TemplateType.HeaderLetter)
                res.Add(M2Common.TemplateType.HeaderArchiveIndex)
                res.Add(M2Common.TemplateType.HeaderMinutes)
                res.Add(M2Common.TemplateType.HeaderLegislativeFile)

                ' Insert templates that may exist before records of item is created (not attachable to an existing entity)
                res.Add(M2Common.TemplateType.InsertCommunication) ' maybe
                res.Add(M2Common.TemplateType.InsertCommunication)
                res.Add(M2Common.TemplateType.InsertConsentAgenda)
                res.Add(M2Common.TemplateType.InsertLegalNotice)
                res.Add(M2Common.TemplateType.InsertLegislativeFile)
                res.Add(M2Common.TemplateType.InsertMinutesAcceptance)
                res.Add(M2Common.TemplateType.InsertMotion)
                res.Add(M2Common.TemplateType.InsertPublicHearing)
                res.Add(M2Common.TemplateType.InsertRollCall)
                res.Add(M2Common.TemplateType.InsertSection)
                res.Add(M2Common.TemplateType.InsertSignOffSheet)
                res.Add(M2Common.TemplateType.InsertStatement)
                res.Add(M2Common.TemplateType.ApplicationPrintout) ' Not insert but we treat them the same as generating
                res.Add(M2Common.TemplateType.AppointmentPrintout)

                ' This flag only has an effect for GeneratingTemplate.
                If IncludeEnhancedType Then
                    res.Add(M2Common.TemplateType.Extended) ' vs NormalAgenda which the current office version uses...
                End If
        End Select

        Return res
    End Function

    Property Kind As TemplateKind
        Get
            ' Kind is worked out lazily from the TemplateType member name and cached in mKind, so
            ' renaming an enum member can change its kind. Insert and Header prefixes give
            ' GeneratingTemplate and New gives NewTemplate. Any other prefix leaves mKind
            ' unchanged, so it is worked out again on every read. An explicitly set Kind that is
            ' not the enum's zero value skips this.
            If mKind = Nothing AndAlso Me.TemplateType <> Nothing Then

                Dim VbStr = Me.TemplateType.ToString()

                If (VbStr.StartsWith("Insert", StringComparison.InvariantCultureIgnoreCase)) OrElse
                    (VbStr.StartsWith("Header", StringComparison.InvariantCultureIgnoreCase)) Then
                    ' Both header and inserted templates
                    mKind = TemplateKind.GeneratingTemplate

                ElseIf VbStr.StartsWith("New", StringComparison.InvariantCultureIgnoreCase) Then
                    mKind = TemplateKind.NewTemplate
                End If

            End If
            Return mKind
        End Get
        Set(value As TemplateKind)
            mKind = value
        End Set
    End Property
End Class

Public Module ITemplateExtensions

    <System.Runtime.CompilerServices.Extension()>
    Function GetUsageRow(template As ITemplate, reportName As String, templateUsageRows As IEnumerable(Of ITemplateUsage)) As ITemplateUsage


        For Each row In (templateUsageRows)
            If row.Template.ID = template.ID AndAlso
                    row.ReportName = reportName Then
                Return row
            End If
        Next

        Return Nothing
    End Function
End Module

End Namespace
