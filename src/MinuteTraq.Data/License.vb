Imports System.Web.Services.Protocols

''' <summary>
''' The product licence of the connected agency as the MinuteTraq server grants it (LicenseGet):
''' its status and the features the agency's row carries. A refusal from the server, or a
''' licence that is not Valid, grants no feature. Read once per connection.
''' </summary>
Public Class License

    Private Shared ReadOnly moLock As New Object
    Private Shared moCurrent As License
    Private Shared msCurrentKey As String

    Private miStatus As LicenseStatus = LicenseStatus.Invalid
    Private miFeatures As LicenseFeature = 0

    Private Sub New()
    End Sub

    ''' <summary>
    ''' The licence of the current connection (server, agency, user and connection ID of
    ''' Main.Master.ConnectionInfo), asked of the server the first time.
    ''' </summary>
    Public Shared Function Current() As License
        Dim oInfo As LM.Auth.Models.ConnectionInfo = M2Common.Main.Master.ConnectionInfo
        Dim sKey As String = String.Join("|", oInfo.Secure, oInfo.ConnectServer, oInfo.ConnectAgency, oInfo.ConnectUserLogin, oInfo.ConnectionID)
        SyncLock moLock
            If moCurrent Is Nothing OrElse msCurrentKey <> sKey Then
                Dim oData As New MinuteTraqData
                oData.Url = IIf(oInfo.Secure, "https://", "http://") & oInfo.ConnectServer & "/MinuteTraqService/Data_1_0.asmx"
                moCurrent = Read(oData, oInfo.ConnectAgency)
                msCurrentKey = sKey
            End If
            Return moCurrent
        End SyncLock
    End Function

    ''' <summary>
    ''' Asks the server for the licence. A SOAP fault is the server's refusal: its detail may name
    ''' the LicenseStatus; the licence then holds no feature.
    ''' </summary>
    Friend Shared Function Read(ByVal oData As MinuteTraqService.Data_1_0, ByVal sAgency As String) As License
        Dim oLicense As New License
        Dim ds As M2Common.DB_1_0
        Try
            ds = oData.LicenseGet()
        Catch ex As SoapException
            oLicense.miStatus = StatusOf(ex)
            Return oLicense
        End Try
        If ds Is Nothing Then Return oLicense

        Dim oAgency As M2Common.DB_1_0.AgencyRow = Nothing
        For Each oRow As M2Common.DB_1_0.AgencyRow In ds.Agency
            If oAgency Is Nothing OrElse String.Equals(oRow.AgencyName, sAgency, StringComparison.OrdinalIgnoreCase) Then oAgency = oRow
        Next
        If oAgency Is Nothing Then Return oLicense

        oLicense.miStatus = LicenseStatus.Valid
        If Not oAgency.IsHasMinuteTraqNull AndAlso oAgency.HasMinuteTraq Then oLicense.miFeatures = oLicense.miFeatures Or LicenseFeature.MinuteTraq
        If Not oAgency.IsHasMediaTraqNull AndAlso oAgency.HasMediaTraq Then oLicense.miFeatures = oLicense.miFeatures Or LicenseFeature.MediaTraq
        If Not oAgency.IsHasEBoardroomNull AndAlso oAgency.HasEBoardroom Then oLicense.miFeatures = oLicense.miFeatures Or LicenseFeature.EVoting
        Return oLicense
    End Function

    Private Shared Function StatusOf(ByVal ex As SoapException) As LicenseStatus
        If ex.Detail IsNot Nothing Then
            For Each oNode As Xml.XmlNode In ex.Detail.ChildNodes
                If oNode.LocalName = "LicenseStatus" Then
                    Dim iStatus As LicenseStatus
                    If [Enum].TryParse(oNode.InnerText.Trim(), True, iStatus) Then Return iStatus
                End If
            Next
        End If
        Return LicenseStatus.Invalid
    End Function

    Public ReadOnly Property Status As LicenseStatus
        Get
            Return miStatus
        End Get
    End Property

    Public Function HasFeature(ByVal iFeature As LicenseFeature) As Boolean
        Return miStatus = LicenseStatus.Valid AndAlso (miFeatures And iFeature) = iFeature
    End Function

    Public ReadOnly Property HasAgendasAndMinutes As Boolean
        Get
            Return HasFeature(LicenseFeature.MinuteTraq)
        End Get
    End Property

    Public ReadOnly Property HasCivicStreaming As Boolean
        Get
            Return HasFeature(LicenseFeature.MediaTraq)
        End Get
    End Property

    Public ReadOnly Property HasDigitalBoardroom As Boolean
        Get
            Return HasFeature(LicenseFeature.EVoting)
        End Get
    End Property

End Class
