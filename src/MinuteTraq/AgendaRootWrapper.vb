' Presents a minutes row as the top node of an outline tree, so outline code can walk an agenda
' through the same interface it uses for items. The root is not a stored record. It reports ID 0
' and the OutlineRoot table type, builds its children on each read from the agenda's item rows
' that have no parent, and reads its numbering format from the agenda row. Timing, name, sort
' order and similar members are auto-properties kept only in the wrapper and never written back to
' the row.
Option Strict On
Option Explicit On

Imports MinuteTraq
Namespace Global.MinuteTraq
Public Class AgendaRootWrapper
    Implements MinuteTraqMisc.IOutlineItem

    ''' <summary>
    ''' The wrapped agenda row; Children and FormatInfo both read it on every access and neither
    ''' checks it for Nothing.
    ''' </summary>
    Private mAgenda As M2Common.DB_1_0.AgendaRow

    Sub New(ByVal agenda As M2Common.DB_1_0.AgendaRow)
        mAgenda = agenda
    End Sub


#Region "ILinkableM2Object"
    ''' <summary>
    ''' The root stands for no stored item, so it reports 0 rather than a row key; TableType is what
    ''' marks it as the outline root.
    ''' </summary>
    ReadOnly Property ID() As Long Implements MinuteTraqMisc.IOutlineItem.ID
        Get
            Return 0
        End Get
    End Property

    ReadOnly Property TableType() As MinuteTraqMisc.Enums.M2Table Implements MinuteTraqMisc.IOutlineItem.TableType
        Get
            Return MinuteTraqMisc.Enums.M2Table.OutlineRoot

        End Get
    End Property

#End Region

#Region "ITimeStampedItem"
    ''' <summary>
    ''' These timing values live only in this wrapper, start as Nothing and are not copied to or
    ''' from the agenda row.
    ''' </summary>
    Public Property Duration() As System.Nullable(Of Integer) Implements MinuteTraqMisc.IOutlineItem.Duration

    Public Property MediaPosition() As System.Nullable(Of Decimal) Implements MinuteTraqMisc.IOutlineItem.MediaPosition

    Public Property StartTime() As System.Nullable(Of Date) Implements MinuteTraqMisc.IOutlineItem.StartTime

#End Region

#Region "INamedItem"
    ''' <summary>
    ''' Name is likewise held only in the wrapper and starts as Nothing; it is not taken from the
    ''' agenda.
    ''' </summary>
    Public Property Name() As String Implements MinuteTraqMisc.IOutlineItem.Name

#End Region

#Region "IOutlineItem"
    ''' <summary>
    ''' Builds a new array of new wrappers on every read, so later changes to the agenda's item rows
    ''' show up on the next read.
    ''' </summary>
    ReadOnly Property Children() As System.Collections.Generic.IEnumerable(Of MinuteTraqMisc.IOutlineItem) Implements MinuteTraqMisc.IOutlineItem.Children
        Get
            ' Gets every item row related to this agenda, nested ones included; the next step
            ' narrows them to the top level.
            Dim itemRows As M2Common.DB_1_0.AgendaItemRow() = mAgenda.GetAgendaItemRows
            ' Keeps only rows with a null ParentItemID; e.g. with items A, B and C where C's
            ' parent is A, only A and B are kept.
            Dim directChildItemRows As IEnumerable(Of M2Common.DB_1_0.AgendaItemRow) = From m As M2Common.DB_1_0.AgendaItemRow In itemRows Where m.IsParentItemIDNull
            ' ToArray runs the query at once, and order follows the rows as the relation returns
            ' them, not any sort field.
            Return (From mi As M2Common.DB_1_0.AgendaItemRow In directChildItemRows Select New AgendaItemWrapper(mi)).ToArray
        End Get
    End Property

    Public Sub AddChild(ByVal child As MinuteTraqMisc.IOutlineItem) Implements MinuteTraqMisc.IOutlineItem.AddChild
        Throw New NotImplementedException()
    End Sub

    Public Sub RemoveChild(ByVal child As MinuteTraqMisc.IOutlineItem) Implements MinuteTraqMisc.IOutlineItem.RemoveChild
        Throw New NotImplementedException()
    End Sub

    ReadOnly Property FormatInfo() As MinuteTraqMisc.OutlineFormatInfo Implements MinuteTraqMisc.IOutlineItem.FormatInfo
        Get
            Dim _Format As MinuteTraqMisc.Enums.OutlineFormat
            ' A null column and the stored NotSpecified value both fall back to Default; any other
            ' stored number is cast to the enum as it is.
            If mAgenda.IsOutlineFormatIDNull OrElse mAgenda.OutlineFormatID = MinuteTraqMisc.Enums.OutlineFormat.NotSpecified Then
                _Format = MinuteTraqMisc.Enums.OutlineFormat.Default
            Else
                _Format = CType(mAgenda.OutlineFormatID, MinuteTraqMisc.Enums.OutlineFormat)
            End If
            ' Only the outline format is supplied; the two Boolean slots are passed as empty
            ' nullables.
            Return New MinuteTraqMisc.OutlineFormatInfo(New System.Nullable(Of Boolean), New System.Nullable(Of MinuteTraqMisc.Enums.OutlineFormat)(_Format), New System.Nullable(Of Boolean))
        End Get
    End Property
    ''' <summary>
    ''' Sort orders and speaker settings are wrapper-only auto-properties that start at 0, False or
    ''' Nothing.
    ''' </summary>
    Public Property GlobalSortOrder() As Short Implements MinuteTraqMisc.IOutlineItem.GlobalSortOrder

    Public Property IsSpeakerSignupDefault() As Boolean Implements MinuteTraqMisc.IOutlineItem.IsSpeakerSignupDefault

    ReadOnly Property ItemType() As MinuteTraqMisc.Enums.MinutesItemType Implements MinuteTraqMisc.IOutlineItem.ItemType
        Get
            Return MinuteTraqMisc.Enums.MinutesItemType.Topic
        End Get
    End Property

    ''' <summary>
    ''' No title is stored: reads return Nothing and assigned values are discarded.
    ''' </summary>
    Property OverrideTitle() As String Implements MinuteTraqMisc.IOutlineItem.OverrideTitle
        Get
            Return Nothing
        End Get
        Set(value As String)

        End Set
    End Property


    ''' <summary>
    ''' Parent starts as Nothing, which fits the top of the tree, and nothing in this class sets it.
    ''' </summary>
    Public Property Parent() As MinuteTraqMisc.IOutlineItem Implements MinuteTraqMisc.IOutlineItem.Parent

    Public Property RelativeSortOrder() As Short Implements MinuteTraqMisc.IOutlineItem.RelativeSortOrder

    Public Property SpeakerSignupPolicy() As System.Nullable(Of MinuteTraqMisc.Enums.SpeakerSignupPolicy) Implements MinuteTraqMisc.IOutlineItem.SpeakerSignupPolicy

    Public Property Child As MinuteTraqMisc.INamedItem Implements MinuteTraqMisc.IOutlineItem.Child

    ReadOnly Property SupportedTableTypes() As MinuteTraqMisc.Enums.M2Table() Implements MinuteTraqMisc.IOutlineItem.SupportedTableTypes
        Get
            Return New MinuteTraqMisc.Enums.M2Table() {}
        End Get
    End Property

    Public Sub Remove() Implements MinuteTraqMisc.IOutlineItem.Remove
    End Sub

    ''' <summary>
    ''' Returns False, and Remove does nothing, so the root never reports itself as removed.
    ''' </summary>
    Public ReadOnly Property WasRemoved As Boolean Implements MinuteTraqMisc.IOutlineItem.WasRemoved
        Get
            Return False
        End Get

    End Property
    ''' <summary>
    ''' Clerk comments are held only in the wrapper; the file type stays Unknown whatever
    ''' ClerkComments holds.
    ''' </summary>
    Public Property ClerkComments() As MinuteTraqMisc.DataFile Implements MinuteTraqMisc.IOutlineItem.ClerkComments
    Public ReadOnly Property ClerkCommentsDataFileType() As MinuteTraqMisc.Enums.DataFileType Implements MinuteTraqMisc.IOutlineItem.ClerkCommentsDataFileType
        Get
            Return MinuteTraqMisc.Enums.DataFileType.Unknown
        End Get
    End Property
    Public Sub SetContinousNumbering(value As Boolean) Implements MinuteTraqMisc.IOutlineItem.SetContinousNumbering

    End Sub
    Public Sub SetDoNotNumber(value As Boolean) Implements MinuteTraqMisc.IOutlineItem.SetDoNotNumber

    End Sub
#End Region

    ''' <summary>The root has no format of its own to set.</summary>
    Public Sub SetOutlineFormat(value As MinuteTraqMisc.Enums.OutlineFormat) Implements MinuteTraqMisc.IOutlineItem.SetOutlineFormat
    End Sub

End Class
End Namespace
