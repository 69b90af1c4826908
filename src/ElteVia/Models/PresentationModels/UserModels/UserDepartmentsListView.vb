' Describes one department a user belongs to: its ID, its name, the user's title there and an
' attendance figure. All four are ReadOnly fields, which only a constructor can assign, and the
' constructor is Friend.
Imports M2Common.M2Extensions

Namespace Models.PresentationModels.UserModels
    Public Class UserDepartmentsListView
        Private ReadOnly mDepartmentID As Long
        Private ReadOnly mDepartmentName As String
        Private ReadOnly mUserTitle As String
        Private ReadOnly mAttendance As Double?

        Public ReadOnly Property DepartmentID As Long
            Get
                Return mDepartmentID
            End Get
        End Property

        Public ReadOnly Property DepartmentName As String
            Get
                Return mDepartmentName
            End Get
        End Property

        Public ReadOnly Property UserTitle As String
            Get
                Return mUserTitle
            End Get
        End Property

        ''' <summary>
        ''' Nullable, so a missing attendance value stays distinct from 0.
        ''' </summary>
        Public ReadOnly Property Attendance As Double?
            Get
                Return mAttendance
            End Get
        End Property

        Friend Sub New()

        End Sub
    End Class


End Namespace
