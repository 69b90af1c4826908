''' <summary>
''' Pairs two values of independent types in mutable public fields.
''' </summary>
Public Class Tuple(Of T, K)

    Public Item1 As T
    Public Item2 As K

    Public Sub New(ByVal oItem1 As T, ByVal oItem2 As K)
        Me.Item1 = oItem1
        Me.Item2 = oItem2
    End Sub
End Class
