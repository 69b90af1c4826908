' Wraps one ShowLinks flag that only the assembly-internal constructor sets and that cannot change
' afterwards.
Namespace Models.PresentationModels.ApplicationModels
  Public Class MyApplicationLinks
    Private ReadOnly mShowLinks As Boolean
    Friend Sub New(ShowLinks As Boolean)
      mShowLinks = ShowLinks
    End Sub
    Public ReadOnly Property ShowLinks As Boolean
      Get
        Return mShowLinks
      End Get
    End Property
  End Class
End Namespace
