''' <summary>
''' Keeps a live item together with a snapshot taken through JSONHelper.Copy. HasChanges is true
''' when ReflectionHelper finds any difference between the two. AcceptChanges and Refresh take a new
''' snapshot, while RefreshAndPreserveOriginal swaps the live item but keeps the old snapshot for
''' comparison. ValueOrDefault returns Nothing when there is no tracker.
''' </summary>
Public Class ChangeTracked(Of T)
    Private mOriginal As T
    Private mCurrent As T
    Public Sub New(item As T)
        mOriginal = JSONHelper.Copy(item)
        mCurrent = item
    End Sub
    Public ReadOnly Property Value As T
        Get
            Return mCurrent
        End Get
    End Property
    Public ReadOnly Property HasChanges As Boolean
        Get
            Return Not (ReflectionHelper.GetFirstDifference(mCurrent, mOriginal) Is Nothing)
        End Get
    End Property
    Public Sub AcceptChanges()
        mOriginal = JSONHelper.Copy(mCurrent)
    End Sub
    Public Sub Refresh(model As T)
        mCurrent = model
        mOriginal = JSONHelper.Copy(model)
    End Sub
    Public Sub RefreshAndPreserveOriginal(model As T)
        mCurrent = model
    End Sub
End Class
Public Module ChangeTrackedUtil
    <Runtime.CompilerServices.Extension()>
    Public Function ValueOrDefault(Of T)(c As ChangeTracked(Of T)) As T
        If c Is Nothing Then Return Nothing
        Return c.Value
    End Function
End Module
