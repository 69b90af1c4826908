Option Compare Text

Imports M2Common
Imports M2Common.DB_1_0
Imports MinuteTraq.MTCUtil
Imports Amazon.S3
Imports Amazon.S3.Transfer

''' <summary>
''' Uploads a recording for a meeting or a media event (File > New > Media, Tools > Media Upload,
''' Main.App.OpenMediaUpload): the file goes through AWSSDK.S3 to the storage service the program's
''' settings name (MediaUploadServiceURL, MediaUploadBucket, and optionally MediaUploadAccessKey
''' and MediaUploadSecretKey), and a Media row pointing at it is saved through the data layer.
''' </summary>
Public Class frmMediaUpload

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        InfragisticsUtil.TableToValueList(cboMeetingID, Main.Data.Cache.Meeting, "{MeetingDate:M/d/yyyy h:mm tt}", Nothing, "MeetingDate DESC")
        ' The server's media events: the start-up data hold none, and the cache only those this session fetched.
        Try
            Main.Data.MediaEventGet()
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Loading Media Events")
        End Try
        InfragisticsUtil.TableToValueList(cboMediaEventID, Main.Data.Cache.MediaEvent, "Title", Nothing, "EventDate DESC")
        txtStarted.ValueDateTime = Now
    End Sub

    Private Sub cmdBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        Using ofd As New OpenFileDialog
            ofd.Title = "Select the Recording"
            ofd.Filter = "Media Files (*.mp4;*.mov;*.m4v;*.wmv;*.avi;*.mpg;*.mpeg;*.mkv;*.mp3;*.m4a;*.wav;*.wma)|*.mp4;*.mov;*.m4v;*.wmv;*.avi;*.mpg;*.mpeg;*.mkv;*.mp3;*.m4a;*.wav;*.wma|All Files (*.*)|*.*"
            If ofd.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then txtFile.Value = ofd.FileName
        End Using
    End Sub

    Private Sub cboMeetingID_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMeetingID.ValueChanged
        ' A recording of a meeting starts, by default, when the meeting does.
        If cboMeetingID.SelectedValue Is Nothing Then Return
        Dim oMeeting As MeetingRow = Main.Data.Cache.Meeting.FindByMeetingID(CInt(cboMeetingID.SelectedValue))
        If oMeeting IsNot Nothing Then txtStarted.ValueDateTime = oMeeting.MeetingDate
        cboMediaEventID.SelectedValue = Nothing
    End Sub

    Private Sub cboMediaEventID_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMediaEventID.ValueChanged
        If cboMediaEventID.SelectedValue Is Nothing Then Return
        Dim oEvent As MediaEventRow = Main.Data.Cache.MediaEvent.FindByMediaEventID(CInt(cboMediaEventID.SelectedValue))
        If oEvent IsNot Nothing AndAlso Not oEvent.IsEventDateNull Then txtStarted.ValueDateTime = oEvent.EventDate
        cboMeetingID.SelectedValue = Nothing
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        If UploadMedia() Then Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' What keeps the upload from starting, or Nothing when it can start.
    ''' </summary>
    Private Function CheckUpload() As String
        If txtFile.IsEmpty OrElse Not System.IO.File.Exists(txtFile.Text) Then Return "Select the file to upload."
        If cboMeetingID.SelectedValue Is Nothing AndAlso cboMediaEventID.SelectedValue Is Nothing Then Return "Select the meeting or the media event the recording belongs to."
        If String.IsNullOrEmpty(Configuration.ConfigurationManager.AppSettings("MediaUploadServiceURL")) OrElse _
            String.IsNullOrEmpty(Configuration.ConfigurationManager.AppSettings("MediaUploadBucket")) Then
            Return "No media storage is set up: the program's settings MediaUploadServiceURL and MediaUploadBucket name it."
        End If
        Return Nothing
    End Function

    Private Function UploadMedia() As Boolean
        If Not ValidateAll(True) Then Return False
        Dim sProblem As String = CheckUpload()
        If sProblem IsNot Nothing Then
            MsgBox(sProblem, MsgBoxStyle.Exclamation, Me.Text)
            Return False
        End If

        Try
            Me.Cursor = Cursors.WaitCursor
            cmdOK.Enabled = False
            Dim sURL As String = UploadFile(txtFile.Text)

            Dim dsMedia As New M2Common.DB
            Dim oMedia As MediaRow = dsMedia.Media.NewMediaRow
            If cboMeetingID.SelectedValue IsNot Nothing Then oMedia.MeetingID = CInt(cboMeetingID.SelectedValue)
            If cboMediaEventID.SelectedValue IsNot Nothing Then oMedia.MediaEventID = CInt(cboMediaEventID.SelectedValue)
            oMedia.MediaStatusID = CByte(M2Common.MediaStatus.Uploaded)
            oMedia.FileFormat = M2Common.Util.GetFileFormat(txtFile.Text)
            oMedia.FileSize = New System.IO.FileInfo(txtFile.Text).Length
            oMedia.FileUpdated = Now
            oMedia.MediaURL = sURL
            oMedia.Started = txtStarted.ValueDateTime
            oMedia.Created = Now
            oMedia.CreatedUserID = CInt(M2Common.Main.Master.CurrentUser.UserID)
            dsMedia.Media.AddMediaRow(oMedia)
            Main.Data.MediaUpdate(dsMedia)
            StandardUtil.PlaySound(ApplicationSound.Save)
            Return True
        Catch ex As Exception
            ExUtil.ExBox(ex, MsgBoxStyle.Critical, "Error Uploading Media")
            Return False
        Finally
            cmdOK.Enabled = True
            Me.Cursor = Cursors.Default
        End Try
    End Function

    ''' <summary>
    ''' Sends the file to the bucket of the storage service the settings name, under a new folder,
    ''' and returns its address there.
    ''' </summary>
    Private Function UploadFile(ByVal sPath As String) As String
        Dim sServiceURL As String = Configuration.ConfigurationManager.AppSettings("MediaUploadServiceURL").TrimEnd("/"c)
        Dim sBucket As String = Configuration.ConfigurationManager.AppSettings("MediaUploadBucket")
        Dim sAccessKey As String = Configuration.ConfigurationManager.AppSettings("MediaUploadAccessKey")
        Dim sSecretKey As String = Configuration.ConfigurationManager.AppSettings("MediaUploadSecretKey")

        ' Path-style addresses keep every request on the service's own host. Checksums go only where
        ' the service asks for them: a trailing checksum (aws-chunked body) outgrows the length Mono's
        ' web request was given.
        Dim oConfig As New AmazonS3Config With {.ServiceURL = sServiceURL, .ForcePathStyle = True, .RequestChecksumCalculation = Amazon.Runtime.RequestChecksumCalculation.WHEN_REQUIRED}
        Dim oCredentials As Amazon.Runtime.AWSCredentials
        If String.IsNullOrEmpty(sAccessKey) Then
            oCredentials = New Amazon.Runtime.AnonymousAWSCredentials()
        Else
            oCredentials = New Amazon.Runtime.BasicAWSCredentials(sAccessKey, sSecretKey)
        End If

        Dim sKey As String = "media/" & Guid.NewGuid().ToString() & "/" & System.IO.Path.GetFileName(sPath)
        Using oClient As New AmazonS3Client(oCredentials, oConfig)
            Using oTransfer As New TransferUtility(oClient)
                Dim oRequest As New TransferUtilityUploadRequest With {.BucketName = sBucket, .Key = sKey, .FilePath = sPath}
                AddHandler oRequest.UploadProgressEvent, AddressOf Upload_Progress
                oTransfer.Upload(oRequest)
            End Using
        End Using
        Return sServiceURL & "/" & sBucket & "/" & sKey
    End Function

    Private Sub Upload_Progress(ByVal sender As Object, ByVal e As UploadProgressArgs)
        If InvokeRequired Then
            BeginInvoke(New EventHandler(Of UploadProgressArgs)(AddressOf Upload_Progress), sender, e)
            Return
        End If
        prgUpload.Value = Math.Max(0, Math.Min(100, e.PercentDone))
        prgUpload.Refresh()
    End Sub

End Class
