''' <summary>
''' Orders legislative files by their formal number (ResolutionNum, which packs the date digits in
''' front of the sequence number), files without a number first; equal numbers fall back to the
''' ResolutionID. Nothing sorts before any row.
''' </summary>
Public Class ResolutionComparer
    Implements IComparer(Of DB_1_0.ResolutionRow), IComparer

    Private moDS As DB

    Public Sub New(ByVal ds As DB)
        moDS = ds
    End Sub

    Public Function Compare(ByVal x As DB_1_0.ResolutionRow, ByVal y As DB_1_0.ResolutionRow) As Integer Implements IComparer(Of DB_1_0.ResolutionRow).Compare
        If x Is y Then Return 0
        If x Is Nothing Then Return -1
        If y Is Nothing Then Return 1
        Dim fNullX As Boolean = x.IsNull("ResolutionNum")
        Dim fNullY As Boolean = y.IsNull("ResolutionNum")
        If fNullX <> fNullY Then Return If(fNullX, -1, 1)
        If Not fNullX Then
            Dim iResult As Integer = CLng(x("ResolutionNum")).CompareTo(CLng(y("ResolutionNum")))
            If iResult <> 0 Then Return iResult
        End If
        Return CLng(x("ResolutionID")).CompareTo(CLng(y("ResolutionID")))
    End Function

    Private Function CompareObjects(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Return Compare(TryCast(x, DB_1_0.ResolutionRow), TryCast(y, DB_1_0.ResolutionRow))
    End Function
End Class

''' <summary>
''' Orders the items of a letter by letter and then by their ItemNum. Nothing sorts first.
''' </summary>
Public Class LetterItemComparer
    Implements IComparer(Of DB_1_0.LetterItemRow), IComparer

    Private moDS As DB

    Public Sub New(ByVal ds As DB)
        moDS = ds
    End Sub

    Public Function Compare(ByVal x As DB_1_0.LetterItemRow, ByVal y As DB_1_0.LetterItemRow) As Integer Implements IComparer(Of DB_1_0.LetterItemRow).Compare
        If x Is y Then Return 0
        If x Is Nothing Then Return -1
        If y Is Nothing Then Return 1
        Dim iResult As Integer = CLng(x("LetterID")).CompareTo(CLng(y("LetterID")))
        If iResult <> 0 Then Return iResult
        Return CInt(x("ItemNum")).CompareTo(CInt(y("ItemNum")))
    End Function

    Private Function CompareObjects(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Return Compare(TryCast(x, DB_1_0.LetterItemRow), TryCast(y, DB_1_0.LetterItemRow))
    End Function
End Class

''' <summary>
''' Orders minutes items by the date of the meeting their minutes belong to, oldest first; items
''' without a meeting sort first, and equal dates keep the MinutesItemID order.
''' </summary>
Public Class MinuteItemsByMeetingDateComparer
    Implements IComparer(Of DB_1_0.MinutesItemRow), IComparer

    Public Shared ReadOnly [Default] As New MinuteItemsByMeetingDateComparer()

    Public Function Compare(ByVal x As DB_1_0.MinutesItemRow, ByVal y As DB_1_0.MinutesItemRow) As Integer Implements IComparer(Of DB_1_0.MinutesItemRow).Compare
        If x Is y Then Return 0
        If x Is Nothing Then Return -1
        If y Is Nothing Then Return 1
        Dim dX As Date? = GetMeetingDate(x)
        Dim dY As Date? = GetMeetingDate(y)
        If dX.HasValue <> dY.HasValue Then Return If(dX.HasValue, 1, -1)
        If dX.HasValue Then
            Dim iResult As Integer = dX.Value.CompareTo(dY.Value)
            If iResult <> 0 Then Return iResult
        End If
        Return CLng(x("MinutesItemID")).CompareTo(CLng(y("MinutesItemID")))
    End Function

    Private Shared Function GetMeetingDate(ByVal oItem As DB_1_0.MinutesItemRow) As Date?
        If oItem.MinutesRow Is Nothing OrElse oItem.MinutesRow.MeetingRowByMeetingMinutes Is Nothing Then Return Nothing
        Return oItem.MinutesRow.MeetingRowByMeetingMinutes.MeetingDate
    End Function

    Private Function CompareObjects(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Return Compare(TryCast(x, DB_1_0.MinutesItemRow), TryCast(y, DB_1_0.MinutesItemRow))
    End Function
End Class
