' Answers whether a department can be a user's primary department, by integer IDs.
Imports MinuteTraqMisc

Namespace Services.Interfaces.HelperServiceInterfaces

Public Interface IPrimaryDepartmentDecisionMaker
    Function CanBePrimaryDepartment(UserID As Integer, DepartmentID As Integer) As Boolean
End Interface


End Namespace
