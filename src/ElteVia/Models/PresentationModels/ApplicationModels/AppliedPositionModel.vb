' Pairs an optional department and position with an applied flag.
Namespace Models.PresentationModels.ApplicationModels
  Public Class AppliedPositionModel
    Property DepartmentID As Integer?
    Property PositionID As Integer?
    Property IsApplied As Boolean
  End Class
End Namespace
