''' <summary>
''' Wraps a meeting location row and exposes its name and address fields as read/write properties
''' that pass straight through to the row. FormatAddress joins those fields into one display string,
''' and Load wraps a sequence of rows into an eagerly built array that shares one DataPool.
''' </summary>
Public Class MeetingLocation
    Inherits EnhancedDataSet

    ''' <summary>
    ''' Separator only goes between the address lines and before the city; city and state are always
    ''' joined by ", " and state and postal code by two spaces. Example with the default separator:
    ''' Address1 "A", Address2 "B", city "C", state "S", postal "P" gives "A, B, C, S  P".
    ''' </summary>
    Public Function FormatAddress(Optional ByVal Separator As String = ", ") As String
        Dim sAddress As String = Address1
        ' Address2 is skipped whenever Util.Empty reports it empty, so no doubled separator
        ' appears; with Address2 empty the example gives "A, C, S  P".
        If Not Util.Empty(Address2) Then
            sAddress &= Separator & Address2
        End If
        ' Reads the postal code from the row directly, which is the same value the AddressPostal
        ' property returns.
        sAddress &= Separator & AddressCity & ", " & AddressState & "  " & MeetingLocationRow.AddressPostal
        Return sAddress
    End Function

    Public Shared Function Load(ByVal oRows As IEnumerable(Of M2Common.LiteModel.MeetingLocationRow), ByVal oData As M2Common.DataPool) As IEnumerable(Of MeetingLocation)
        ' ToArray creates every wrapper immediately rather than on each enumeration.
        Return (From r In oRows Select New MeetingLocation(r, oData)).ToArray
    End Function

#Region " convenience functions "
    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal oRow As M2Common.LiteModel.MeetingLocationRow, ByVal oPool As M2Common.DataPool)
        MyBase.New(oRow, oPool)
    End Sub

    ''' <summary>
    ''' Typed view of the base class's PrimaryRow; all address properties read and write through it.
    ''' </summary>
    Private ReadOnly Property MeetingLocationRow As M2Common.LiteModel.MeetingLocationRow
        Get
            Return Me.PrimaryRow
        End Get
    End Property

    Public ReadOnly Property MeetingLocationID As Integer ' PK
        Get
            Return Me.MeetingLocationRow.MeetingLocationID
        End Get
    End Property

    Public Property MeetingLocationName As String
        Get
            Return Me.MeetingLocationRow.MeetingLocationName
        End Get
        Set(ByVal Value As String)
            Me.MeetingLocationRow.MeetingLocationName = Value
        End Set
    End Property

    Public Property Address1 As String
        Get
            Return Me.MeetingLocationRow.Address1
        End Get
        Set(ByVal Value As String)
            Me.MeetingLocationRow.Address1 = Value
        End Set
    End Property

    Public Property Address2 As String
        Get
            Return Me.MeetingLocationRow.Address2
        End Get
        Set(ByVal Value As String)
            Me.MeetingLocationRow.Address2 = Value
        End Set
    End Property

    Public Property AddressCity As String
        Get
            Return Me.MeetingLocationRow.AddressCity
        End Get
        Set(ByVal Value As String)
            Me.MeetingLocationRow.AddressCity = Value
        End Set
    End Property

    Public Property AddressState As String
        Get
            Return Me.MeetingLocationRow.AddressState
        End Get
        Set(ByVal Value As String)
            Me.MeetingLocationRow.AddressState = Value
        End Set
    End Property

    Public Property AddressPostal As String
        Get
            Return Me.MeetingLocationRow.AddressPostal
        End Get
        Set(ByVal Value As String)
            Me.MeetingLocationRow.AddressPostal = Value
        End Set
    End Property
#End Region

End Class
