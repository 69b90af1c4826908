' An empty public class with no members, base type or attributes.
Imports System.ComponentModel.DataAnnotations

Public Class AppliedDepartment
End Class
