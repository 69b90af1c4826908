Imports System.ComponentModel.DataAnnotations

''' <summary>
''' The kinds of people the board-appointments portal tells apart (board members, citizens,
''' meeting attendees and guests, clerks, administrators, and the residents' committees of
''' managed buildings). UserType attributes name them; several combine with Or.
''' </summary>
<Flags>
Public Enum PortalUserType As Integer
    Member = 1
    Citizen = 2
    Attendee = 4
    Guest = 8
    Clerk = 16
    Administrator = 32
    MOM_Apartment = 64
    MOM_Condo = 128
    Management_Committee_Member = 256
End Enum

''' <summary>
''' The portal forms of UserTypeAttribute: one or two portal user types.
''' </summary>
Partial Public Class UserTypeAttribute

    Public Sub New(i As PortalUserType)
        MyBase.New()
    End Sub

    Public Sub New(i As PortalUserType, j As PortalUserType)
        MyBase.New()
    End Sub

End Class
