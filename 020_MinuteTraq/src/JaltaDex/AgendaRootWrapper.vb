Option Strict On
Option Explicit On

Imports MinuteTraq
Namespace Global.JaltaDex
''' <summary>
''' Invisible top node of an agenda outline. It has no row of its own, so ID is 0 and TableType is
''' OutlineRoot.
''' </summary>
Public Class AgendaRootWrapper
    Implements JaltaDexMisc.IOutlineItem

    Private mAgenda As M2Common.DB_1_0.AgendaRow

    ''' <summary>
    ''' agenda must not be Nothing, because Children and FormatInfo read it without a check.
    ''' </summary>
    Sub New(ByVal agenda As M2Common.DB_1_0.AgendaRow)
        mAgenda = agenda
    End Sub


#Region "ILinkableM2Object"
    ReadOnly Property ID() As Long Implements JaltaDexMisc.IOutlineItem.ID
        Get
            Return 0
        End Get
    End Property

    ReadOnly Property TableType() As JaltaDexMisc.Enums.M2Table Implements JaltaDexMisc.IOutlineItem.TableType
        Get
            Return JaltaDexMisc.Enums.M2Table.OutlineRoot

        End Get
    End Property

#End Region

#Region "ITimeStampedItem"
    Public Property Duration() As System.Nullable(Of Integer) Implements JaltaDexMisc.IOutlineItem.Duration

    Public Property MediaPosition() As System.Nullable(Of Decimal) Implements JaltaDexMisc.IOutlineItem.MediaPosition

    Public Property StartTime() As System.Nullable(Of Date) Implements JaltaDexMisc.IOutlineItem.StartTime

#End Region

#Region "INamedItem"
    Public Property Name() As String Implements JaltaDexMisc.IOutlineItem.Name

#End Region

#Region "IOutlineItem"
    ReadOnly Property Children() As System.Collections.Generic.IEnumerable(Of JaltaDexMisc.IOutlineItem) Implements JaltaDexMisc.IOutlineItem.Children
        Get
            Dim itemRows As M2Common.DB_1_0.AgendaItemRow() = mAgenda.GetAgendaItemRows
            ' Only rows with no parent item are direct children of the root; rows with a
            ' ParentItemID sit under another item. With no item rows the result is an empty array.
            Dim directChildItemRows As IEnumerable(Of M2Common.DB_1_0.AgendaItemRow) = From m As M2Common.DB_1_0.AgendaItemRow In itemRows Where m.IsParentItemIDNull
            ' ToArray builds new wrappers on every read, so each result is a snapshot and rows
            ' added later show up only on the next read.
            Return (From mi As M2Common.DB_1_0.AgendaItemRow In directChildItemRows Select New AgendaItemWrapper(mi)).ToArray
        End Get
    End Property

    Public Sub AddChild(ByVal child As JaltaDexMisc.IOutlineItem) Implements JaltaDexMisc.IOutlineItem.AddChild
        Throw New NotImplementedException()
    End Sub

    Public Sub RemoveChild(ByVal child As JaltaDexMisc.IOutlineItem) Implements JaltaDexMisc.IOutlineItem.RemoveChild
        Throw New NotImplementedException()
    End Sub

    ReadOnly Property FormatInfo() As JaltaDexMisc.OutlineFormatInfo Implements JaltaDexMisc.IOutlineItem.FormatInfo
        Get
            Dim _Format As JaltaDexMisc.Enums.OutlineFormat
            ' A null ID and NotSpecified both fall back to Default, so callers always get a
            ' concrete format.
            If mAgenda.IsOutlineFormatIDNull OrElse mAgenda.OutlineFormatID = JaltaDexMisc.Enums.OutlineFormat.NotSpecified Then
                _Format = JaltaDexMisc.Enums.OutlineFormat.Default
            Else
                ' CType does not check that the stored ID is a defined member, so an unknown
                ' number passes through unchanged.
                _Format = CType(mAgenda.OutlineFormatID, JaltaDexMisc.Enums.OutlineFormat)
            End If
            ' Only the format is given a value; the two Boolean settings are left without one.
            Return New JaltaDexMisc.OutlineFormatInfo(New System.Nullable(Of Boolean), New System.Nullable(Of JaltaDexMisc.Enums.OutlineFormat)(_Format), New System.Nullable(Of Boolean))
        End Get
    End Property
    Public Property GlobalSortOrder() As Short Implements JaltaDexMisc.IOutlineItem.GlobalSortOrder

    Public Property IsSpeakerSignupDefault() As Boolean Implements JaltaDexMisc.IOutlineItem.IsSpeakerSignupDefault

    ReadOnly Property ItemType() As JaltaDexMisc.Enums.MinutesItemType Implements JaltaDexMisc.IOutlineItem.ItemType
        Get
            Return JaltaDexMisc.Enums.MinutesItemType.Topic
        End Get
    End Property

    Property OverrideTitle() As String Implements JaltaDexMisc.IOutlineItem.OverrideTitle
        Get
            Return Nothing
        End Get
        Set(value As String)

        End Set
    End Property


    Public Property Parent() As JaltaDexMisc.IOutlineItem Implements JaltaDexMisc.IOutlineItem.Parent

    Public Property RelativeSortOrder() As Short Implements JaltaDexMisc.IOutlineItem.RelativeSortOrder

    Public Property SpeakerSignupPolicy() As System.Nullable(Of JaltaDexMisc.Enums.SpeakerSignupPolicy) Implements JaltaDexMisc.IOutlineItem.SpeakerSignupPolicy

    Public Property Child As JaltaDexMisc.INamedItem Implements JaltaDexMisc.IOutlineItem.Child

    ReadOnly Property SupportedTableTypes() As JaltaDexMisc.Enums.M2Table() Implements JaltaDexMisc.IOutlineItem.SupportedTableTypes
        Get
            Return New JaltaDexMisc.Enums.M2Table() {}
        End Get
    End Property

    Public Sub Remove() Implements JaltaDexMisc.IOutlineItem.Remove
    End Sub

    Public ReadOnly Property WasRemoved As Boolean Implements JaltaDexMisc.IOutlineItem.WasRemoved
        Get
            Return False
        End Get

    End Property
    Public Property ClerkComments() As JaltaDexMisc.DataFile Implements JaltaDexMisc.IOutlineItem.ClerkComments
    Public ReadOnly Property ClerkCommentsDataFileType() As JaltaDexMisc.Enums.DataFileType Implements JaltaDexMisc.IOutlineItem.ClerkCommentsDataFileType
        Get
            Return JaltaDexMisc.Enums.DataFileType.Unknown
        End Get
    End Property
    Public Sub SetContinousNumbering(value As Boolean) Implements JaltaDexMisc.IOutlineItem.SetContinousNumbering

    End Sub
    Public Sub SetDoNotNumber(value As Boolean) Implements JaltaDexMisc.IOutlineItem.SetDoNotNumber

    End Sub
#End Region

End Class
End Namespace
