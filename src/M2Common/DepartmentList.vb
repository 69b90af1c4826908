''' <summary>
''' Provides department objects over a DataPool. DepartmentList is an EnhancedDataSet that adds
''' nothing of its own. Department exposes one department row read-only and looks up related data in
''' the pool: its non-inactive meeting types, and its chairperson and organizer as MinuteTraqUser
''' objects built on first use. Load wraps a sequence of department rows into Department objects.
''' </summary>
Public Class DepartmentList
    Inherits EnhancedDataSet

    Public Sub New()
        MyBase.New()
    End Sub
End Class

Public Class Department
    Inherits EnhancedDataSet

    ''' <summary>
    ''' Each field holds the user built on first access, so later changes to the row's user IDs do
    ''' not affect a user already built.
    ''' </summary>
    Private moChairperson As MinuteTraqUser
    Private moOrganizer As MinuteTraqUser


    ''' <summary>
    ''' Same value as DepartmentID.
    ''' </summary>
    Public ReadOnly Property ID As Integer
        Get
            Return DepartmentRow.DepartmentID
        End Get
    End Property


    Public ReadOnly Property IsMeetingGroup As Boolean
        Get
            Return DepartmentRow.MeetingGroup
        End Get
    End Property

    Public ReadOnly Property Name As String
        Get
            Return DepartmentRow.DepartmentName
        End Get
    End Property


    ''' <summary>
    ''' Indicates whether this department has at least one active Meeting Type.
    ''' </summary>
    Public ReadOnly Property HasPublicMeetingType As Boolean
        Get
            ' Scans the pool's meeting type rows on every read; e.g. two rows with this
            ' department's ID, one of them inactive, give True.
            Return Data.GetRows(Of LiteModel.MeetingTypeRow)(Function(r As LiteModel.MeetingTypeRow) r.MeetingGroupID = DepartmentRow.DepartmentID AndAlso Not r.Inactive).Count > 0
        End Get
    End Property

    Public ReadOnly Property Chairperson As MinuteTraqUser
        Get
            ' With no chairperson ID the property returns Nothing and caches nothing, so callers
            ' must handle Nothing.
            If DepartmentRow.ChairpersonUserID.HasValue Then
                If moChairperson Is Nothing Then
                    moChairperson = New MinuteTraqUser(Data.GetRow(Of LiteModel.UserAccountRow)(DepartmentRow.ChairpersonUserID.Value), Data)
                End If
                Return moChairperson
            Else
                Return Nothing
            End If
        End Get
    End Property

    Public ReadOnly Property MeetingOrganizer As MinuteTraqUser
        Get
            ' Works like Chairperson but uses OrganizerUserID.
            If DepartmentRow.OrganizerUserID.HasValue Then
                If moOrganizer Is Nothing Then
                    moOrganizer = New MinuteTraqUser(Data.GetRow(Of LiteModel.UserAccountRow)(DepartmentRow.OrganizerUserID.Value), Data)
                End If
                Return moOrganizer
            Else
                Return Nothing
            End If
        End Get
    End Property

    Public Shared Function Load(oRows As IEnumerable(Of LiteModel.DepartmentRow), oData As DataPool) As IEnumerable(Of Department)
        ' ToArray creates one Department per row immediately, and each shares the given pool.
        Return (From r As LiteModel.DepartmentRow In oRows Select New Department(r, oData)).ToArray
    End Function

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(oRow As LiteModel.DepartmentRow, oPool As DataPool)
        MyBase.New(oRow, oPool)
    End Sub

    Private ReadOnly Property DepartmentRow As LiteModel.DepartmentRow
        Get
            Return PrimaryRow
        End Get
    End Property


    Public ReadOnly Property DepartmentID As Integer
        Get
            Return DepartmentRow.DepartmentID
        End Get
    End Property

    Public ReadOnly Property DepartmentName As String
        Get
            Return DepartmentRow.DepartmentName
        End Get
    End Property

    Public ReadOnly Property DepartmentFormalName As String
        Get
            Return DepartmentRow.DepartmentFormalName
        End Get
    End Property

    Public ReadOnly Property Initials As String
        Get
            Return DepartmentRow.Initials
        End Get
    End Property

    ''' <summary>
    ''' Same flag as IsMeetingGroup.
    ''' </summary>
    Public ReadOnly Property MeetingGroup As Boolean
        Get
            Return DepartmentRow.MeetingGroup
        End Get
    End Property

    Public ReadOnly Property Address1 As String
        Get
            Return DepartmentRow.Address1
        End Get
    End Property

    Public ReadOnly Property Address2 As String
        Get
            Return DepartmentRow.Address2
        End Get
    End Property

    Public ReadOnly Property AddressCity As String
        Get
            Return DepartmentRow.AddressCity
        End Get
    End Property

    Public ReadOnly Property AddressState As String
        Get
            Return DepartmentRow.AddressState
        End Get
    End Property

    Public ReadOnly Property AddressPostal As String
        Get
            Return DepartmentRow.AddressPostal
        End Get
    End Property

    Public ReadOnly Property Phone As String
        Get
            Return DepartmentRow.Phone
        End Get
    End Property

    Public ReadOnly Property Message As String
        Get
            Return DepartmentRow.Message
        End Get
    End Property


End Class
