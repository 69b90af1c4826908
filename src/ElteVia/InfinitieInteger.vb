''' <summary>
''' A whole number that may also be unlimited (no maximum), as term limits and breaks are.
''' </summary>
Public Class InfinitieInteger

    Private ReadOnly mIsInfinite As Boolean
    Private ReadOnly mValue As Integer

    ''' <summary>
    ''' isInfinite True gives an unlimited number; False gives 0.
    ''' </summary>
    Public Sub New(isInfinite As Boolean)
        mIsInfinite = isInfinite
    End Sub

    Public Sub New(value As Integer)
        mValue = value
    End Sub

    Public ReadOnly Property IsInfinite As Boolean
        Get
            Return mIsInfinite
        End Get
    End Property

    ''' <summary>
    ''' The number; Integer.MaxValue when unlimited.
    ''' </summary>
    Public ReadOnly Property Value As Integer
        Get
            Return If(mIsInfinite, Integer.MaxValue, mValue)
        End Get
    End Property

    Public Overrides Function ToString() As String
        Return If(mIsInfinite, "Unlimited", mValue.ToString())
    End Function

End Class
