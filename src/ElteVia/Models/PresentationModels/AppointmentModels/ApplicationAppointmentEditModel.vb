' Carries an application's appointment list plus three flags, all fixed at construction. The
' parameterless Friend constructor leaves the list Nothing and every flag False.
Imports MinuteTraqMisc
Imports MinuteTraqMisc.LookupModels

Namespace Models.PresentationModels.AppointmentModels
Public Class ApplicationAppointmentEditModel
    Private ReadOnly mAppointments As ICollection(Of AppointmentViewEditModel)
    Private ReadOnly mBeSkipped As Boolean

    ' ReSharper disable once UnassignedReadonlyField

    Private ReadOnly mNotRecommendation As Boolean
    Private ReadOnly mIsECitizen As Boolean

    Friend Sub New()
    End Sub

    Friend Sub New(Appointments As ICollection(Of AppointmentViewEditModel),
                   BeSkipped As Boolean, NotRecommendation As Boolean, UserType As Enums.UserType)
        ' The collection is held by reference, so later changes the caller makes to it show
        ' through Appointments.
        mAppointments = Appointments
        mBeSkipped = BeSkipped
        mNotRecommendation = NotRecommendation
        ' Reduces UserType to one flag: True only for Enums.UserType.WebUser, and False for any
        ' other type.
        mIsECitizen = UserType = Enums.UserType.WebUser
    End Sub

    Public ReadOnly Property Appointments As ICollection(Of AppointmentViewEditModel)
        Get
            Return mAppointments
        End Get
    End Property

    Public ReadOnly Property IsECitizen As Boolean
        Get
            Return mIsECitizen
        End Get
    End Property

    Public ReadOnly Property BeSkipped As Boolean
        Get
            Return mBeSkipped
        End Get
    End Property

    Public ReadOnly Property NotRecommendation As Boolean
        Get
            Return mNotRecommendation
        End Get
    End Property

End Class
End Namespace
