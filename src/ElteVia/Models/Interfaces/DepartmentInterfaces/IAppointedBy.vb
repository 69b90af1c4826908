' IAppointedBy records who appointed: a nullable AppointmentTypes plus user, department or
' external-agency fields. IRollCallSort exposes an optional Short sort key.
Imports MinuteTraqMisc.Enums
Imports MinuteTraqMisc.LookupModels

Namespace Models.Interfaces.DepartmentInterfaces
Public Interface IAppointedBy
    Property AppointedBy As AppointmentTypes?
    Property AppointedByUser As Lookup
    Property AppointedByDepartment As Lookup
    Property AppointedByExternalAgency As String
End Interface

Public Interface IRollCallSort
    Property RollCallSort As Short?
End Interface
End Namespace
