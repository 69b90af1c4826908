' Wraps one outline item as a row for an Infragistics time grid. Most properties read and write
' straight through to the wrapped item, converting units on the way: durations are shown in
' minutes but stored in seconds, and media positions are shown as TimeSpans but stored as seconds.
' Timestamp is the only value kept on the row itself. Rows are built only by CreateList, one per
' item, or by FromEvent for a grid row being initialized. The shared TimeGridHelper supplies a
' media position when an item has none stored.
Option Explicit On
Option Strict On

Imports IO = System.IO
Imports MinuteTraqMisc
Imports MinuteTraqMisc.Enums

Friend Class TimeGridRow
    Private mOutlineItem As IOutlineItem
    Private mHelper As TimeGridHelper

    Public ReadOnly Property OutlineItem() As IOutlineItem
        Get
            Return mOutlineItem
        End Get
    End Property

    ''' <summary>
    ''' Private, so rows come only from CreateList or FromEvent.
    ''' </summary>
    Private Sub New(ByVal item As IOutlineItem, ByVal helper As TimeGridHelper)
        mOutlineItem = item
        mHelper = helper
    End Sub

    Public ReadOnly Property ID() As Long
        Get
            Return mOutlineItem.ID
        End Get
    End Property

    Public ReadOnly Property TableType() As M2Table
        Get
            Return mOutlineItem.TableType
        End Get
    End Property

    Public ReadOnly Property OutlineNum() As String
        Get
            Return mOutlineItem.GetOutlineNumber(True)
        End Get
    End Property

    Private _Timestamp As String
    Public Property Timestamp() As String
        Get
            Return _Timestamp
        End Get
        Set(ByVal value As String)
            _Timestamp = value
        End Set
    End Property

    Public ReadOnly Property Title() As String
        Get
            Dim sTitle As String = mOutlineItem.GetItemTitle()
            ' Indents three spaces per outline level, so at depth 2 "Agenda" gains 6 leading
            ' spaces.
            Return sTitle.PadLeft(sTitle.Length + mOutlineItem.GetDepth() * 3)
        End Get
    End Property

    Public Property Start() As Date?
        Get
            Return mOutlineItem.StartTime
        End Get
        Set(ByVal value As Date?)
            mOutlineItem.StartTime = value
        End Set
    End Property

    Public Property Duration() As Integer?
        Get
            If mOutlineItem.Duration IsNot Nothing Then
                ' Stored seconds are divided to minutes, and CInt rounds half to even: 150 s gives
                ' 2.5, which becomes 2, and 90 s gives 1.5, which also becomes 2.
                Dim dur As Double? = CDbl(mOutlineItem.Duration)
                dur = dur / 60
                Return CInt(dur)
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As Integer?)
            If value IsNot Nothing Then
                ' Minutes are stored back as seconds, so 3 becomes 180.
                mOutlineItem.Duration = CType(value * 60, Integer)
            Else
                mOutlineItem.Duration = Nothing
            End If
        End Set
    End Property

    Public Property MediaPoint() As TimeSpan?
        Get
            If mOutlineItem.MediaPosition IsNot Nothing Then
                ' A stored position wins, and CLng makes it whole seconds before conversion.
                Return TimeSpan.FromSeconds(CLng(mOutlineItem.MediaPosition))
            Else
                ' With no stored position, one is computed from the start time, but only when the
                ' helper has media points locked and a start time exists; otherwise the result is
                ' Nothing.
                Dim MediaPos As Decimal? = If(Start IsNot Nothing AndAlso mHelper.AreMediaPointsLocked, mHelper.CalcMediaPositionFromStartTime(CDate(mOutlineItem.StartTime), False), CType(Nothing, Decimal?))
                If MediaPos IsNot Nothing Then
                    Return TimeSpan.FromSeconds(CDbl(MediaPos))
                Else
                    Return Nothing
                End If
            End If
        End Get
        Set(ByVal value As TimeSpan?)
            If value IsNot Nothing Then
                mOutlineItem.MediaPosition = CDec(value.Value.TotalSeconds)
            Else
                mOutlineItem.MediaPosition = Nothing
            End If
        End Set
    End Property

    Public Function GetOutlineItem() As IOutlineItem
        Return mOutlineItem
    End Function

    Public Shared Function CreateList(ByVal items As OutlineCollection, ByVal helper As TimeGridHelper) As TimeGridRow()
        ' The always-true filter keeps every item.
        Return M2Common.Util.SelectArray(items.Where(Function(o) True), Function(o) New TimeGridRow(o, helper))
    End Function

    Public Shared Function FromEvent(ByVal e As Infragistics.Win.UltraWinGrid.InitializeRowEventArgs, ByVal items As OutlineCollection, ByVal helper As TimeGridHelper) As TimeGridRow
        Dim ID As Long = CLng(e.Row.Cells("ID").Value), TableType As M2Table = CType(CInt(e.Row.Cells("TableType").Value), M2Table)
        Dim obj As IOutlineItem = items.FindByID(ID, False)
        If obj Is Nothing Then
            Return Nothing
        Else
            ' If the item found by ID has a different table type, a second search requires both ID
            ' and table type to match, and Nothing is returned when none does.
            If obj.TableType <> TableType Then obj = items.FirstOrDefault(Function(i) i.ID = ID AndAlso i.TableType = TableType)
            If obj Is Nothing Then Return Nothing
            Return New TimeGridRow(obj, helper)
        End If
    End Function
End Class
