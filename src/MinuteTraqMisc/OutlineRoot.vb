''' <summary>
''' Wraps an IWithOutlineItems as a parentless IOutlineItem so the outline extensions can treat the
''' top level as a tree node. Its Children are the wrapped object's root outline items, and
''' FormatInfo and TableType also come from the wrapped object. Other members are fixed: ID 0,
''' ItemType Unknown, never removed, no supported table types. Because of ID 0, IsNullOrEmpty
''' reports it as empty. AddChild and RemoveChild throw, while Remove and the Set methods do
''' nothing.
''' </summary>
Public Class OutlineRoot
    Implements IOutlineItem


    Private mRoot As IWithOutlineItems

    Public Sub New(root As IWithOutlineItems)
        mRoot = root
        ' Rejecting Nothing here lets Children, FormatInfo and TableType use mRoot without null
        ' checks.
        If (root Is Nothing) Then
            Throw New Exception("Root cannot be nothing")
        End If
    End Sub

    Public ReadOnly Property ID As Long Implements IEntity.ID
        Get
            ' A fixed ID of 0 is what lets GetOlderUncles stop at this node when its direct
            ' children look for uncles.
            Return 0
        End Get
    End Property

    Public ReadOnly Property TableType As Enums.M2Table Implements IEntityWithTable.TableType
        Get
            Return IEntityExtensions.TableType(mRoot)
        End Get
    End Property

    Public Property Duration As Integer? Implements IHasTimestamp.Duration

    Public Property MediaPosition As Decimal? Implements IHasTimestamp.MediaPosition

    Public Property StartTime As Date? Implements IHasTimestamp.StartTime

    Public Property Name As String Implements INamedItem.Name

    Public ReadOnly Property Children As IEnumerable(Of IOutlineItem) Implements IOutlineItem.Children
        Get
            ' Nothing is cached; each read calls RootOutlineItems again and reflects the current
            ' items.
            Return mRoot.RootOutlineItems()
        End Get
    End Property

    Public Sub AddChild(virtualChild As IOutlineItem) Implements IOutlineItem.AddChild
        Throw New NotImplementedException()
    End Sub

    Public Sub RemoveChild(virtualChild As IOutlineItem) Implements IOutlineItem.RemoveChild
        Throw New NotImplementedException()
    End Sub

    Public Property ClerkComments As DataFile Implements IOutlineItem.ClerkComments

    Public ReadOnly Property ClerkCommentsDataFileType As Enums.DataFileType Implements IOutlineItem.ClerkCommentsDataFileType
        Get
            Return Enums.DataFileType.Unknown
        End Get
    End Property

    Public ReadOnly Property FormatInfo As OutlineFormatInfo Implements IOutlineItem.FormatInfo
        Get
            Return mRoot.FormatInfo
        End Get
    End Property

    Public Property GlobalSortOrder As Short Implements IOutlineItem.GlobalSortOrder

    Public Property IsSpeakerSignupDefault As Boolean Implements IOutlineItem.IsSpeakerSignupDefault

    Public ReadOnly Property ItemType As Enums.MinutesItemType Implements IOutlineItem.ItemType
        Get
            Return Enums.MinutesItemType.Unknown
        End Get
    End Property

    Public Property OverrideTitle As String Implements IOutlineItem.OverrideTitle

    Public Property Parent As IOutlineItem Implements IOutlineItem.Parent

    Public Property RelativeSortOrder As Short Implements IOutlineItem.RelativeSortOrder

    Public Sub Remove() Implements IOutlineItem.Remove

    End Sub

    Public Property SpeakerSignupPolicy As Enums.SpeakerSignupPolicy? Implements IOutlineItem.SpeakerSignupPolicy

    Public ReadOnly Property WasRemoved As Boolean Implements IOutlineItem.WasRemoved
        Get
            Return False
        End Get
    End Property

    Public Property Child As INamedItem Implements IWithSingleNamedChild.Child

    Public ReadOnly Property SupportedTableTypes As Enums.M2Table() Implements IWithSingleNamedChild.SupportedTableTypes
        Get
            Return New Enums.M2Table() {}
        End Get
    End Property

    ''' <summary>
    ''' This and the other two setters ignore their value, so this node's format can change only
    ''' through the wrapped object's FormatInfo.
    ''' </summary>
    Public Sub SetContinousNumbering(value As Boolean) Implements IOutlineItem.SetContinousNumbering

    End Sub

    Public Sub SetDoNotNumber(value As Boolean) Implements IOutlineItem.SetDoNotNumber

    End Sub

    Public Sub SetOutlineFormat(value As Enums.OutlineFormat) Implements IOutlineItem.SetOutlineFormat

    End Sub

End Class
