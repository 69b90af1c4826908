' Wraps one media encoder record, held as the PrimaryRow of the inherited EnhancedDataSet. It
' exposes that record's columns as properties, alongside queries over media rows in the shared
' Data pool. Most column properties read or write MediaEncoderRow directly, so they need a row
' first, from the two-argument constructor, from Load, or from the Row getter. Row creates an
' empty row when none is set. MediaRecords and CurrentlyRecordingMedia match media rows on their
' MediaEncoderID and wrap each match in a new Media object.
Imports M2Common
Imports System.Linq
Imports M2Common.LiteModel
Imports M2Common.MediaTraq

Namespace Global.M2Common

    Public Class MediaEncoder : Inherits EnhancedDataSet

        Public Const CSupportAlertAlwaysOn As Integer = 99999

        ''' <summary>
        ''' Lazily creates and attaches an empty row when none exists, so after this getter runs
        ''' PrimaryRow is no longer Nothing. Encoder, by contrast, returns Nothing in that case.
        ''' </summary>
        Public ReadOnly Property Row As MediaEncoderRow
            Get
                If MediaEncoderRow Is Nothing Then
                    Dim oRow As MediaEncoderRow = New MediaEncoderRow()
                    PrimaryRow = oRow
                    Return PrimaryRow
                End If

                Return MediaEncoderRow
            End Get
        End Property

        Public ReadOnly Property Encoder As MediaEncoderRow
            Get
                Return MediaEncoderRow
            End Get
        End Property

        Public Property AudioGain As Decimal
            Get
                Return MediaEncoderRow.AudioGainLevel
            End Get
            Set(value As Decimal)
                MediaEncoderRow.AudioGainLevel = value
            End Set
        End Property

        Public Property AudioLevelling As Boolean
            Get
                Return MediaEncoderRow.NormalizeAudio
            End Get
            Set(value As Boolean)
                MediaEncoderRow.NormalizeAudio = value
            End Set
        End Property

        ''' <summary>
        ''' Deferred query: each time the result is enumerated, the pool is searched again and new
        ''' Media wrappers are built.
        ''' </summary>
        Public ReadOnly Property MediaRecords As IEnumerable(Of Media)
            Get
                Return Data.GetRows(Of MediaRow)(Function(m) m.MediaEncoderID = MediaEncoderRow.MediaEncoderID).Select(Function(r) New Media(Data, r))
            End Get
        End Property

        Public ReadOnly Property CurrentlyRecordingMedia As Media
            Get
                ' A current recording is looked up only in the starting, paused and recording
                ' states; every other status returns Nothing without querying.
                Select Case Status
                    Case MediaEncoderStatusOld.Starting, MediaEncoderStatusOld.Paused, MediaEncoderStatusOld.Recording
                        ' Among this encoder's media rows with MediaStatusID 40, the most recently
                        ' created is chosen. A media row with no encoder ID is compared as 0.
                        Dim oRow = Data.GetRows(Of MediaRow)(Function(m) m.MediaEncoderID.GetValueOrDefault() = MediaEncoderID AndAlso m.MediaStatusID = 40).OrderByDescending(Function(m) m.Created).FirstOrDefault()
                        If oRow Is Nothing Then
                            Return Nothing
                        End If
                        Return New Media(Data, oRow)
                    Case Else
                        Return Nothing
                End Select
            End Get
        End Property

        Public ReadOnly Property LiveStreamingEnabled As Boolean
            Get
                ' Goes through Row, so reading this on an encoder without a row creates one and
                ' returns that new row's value.
                Return Row.LiveStream
            End Get
        End Property


        ''' <summary>
        ''' ToArray builds every wrapper at once, so each row gets one MediaEncoder sharing oData,
        ''' and repeated enumeration returns those same objects.
        ''' </summary>
        Public Shared Function Load(oRows As IEnumerable(Of MediaEncoderRow), oData As DataPool) As IEnumerable(Of MediaEncoder)
            Return oRows.Select(Function(r) New MediaEncoder(r, oData)).ToArray()
        End Function

        ''' <summary>
        ''' Leaves no row attached; read Row before using members that dereference MediaEncoderRow.
        ''' </summary>
        Public Sub New()
        End Sub

        Public Sub New(oRow As MediaEncoderRow, oPool As DataPool)
            MyBase.New(oRow, oPool)
        End Sub


        ''' <summary>
        ''' May be Nothing. The MediaEncoderID, MediaEncoderName and default-device getters check
        ''' for that and return 0 or an empty string. The remaining column properties, including the
        ''' device setters, dereference it directly and throw NullReferenceException when there is
        ''' no row.
        ''' </summary>
        Private ReadOnly Property MediaEncoderRow As MediaEncoderRow
            Get
                Return PrimaryRow
            End Get
        End Property

        Public ReadOnly Property MediaEncoderID As Short
            Get
                If MediaEncoderRow Is Nothing Then
                    Return 0
                End If
                Return MediaEncoderRow.MediaEncoderID
            End Get
        End Property
        Public ReadOnly Property MediaEncoderName As String
            Get

                If MediaEncoderRow Is Nothing Then
                    Return ""
                End If
                Return MediaEncoderRow.MediaEncoderName
            End Get
        End Property

        Public Property Status As MediaEncoderStatusOld
            Get
                Return MediaEncoderRow.Status
            End Get
            Set(value As MediaEncoderStatusOld)
                MediaEncoderRow.Status = value
            End Set
        End Property

        Public Property StatusUpdated As Date

            Get
                Return MediaEncoderRow.StatusUpdated
            End Get
            Set(value As Date)
                MediaEncoderRow.StatusUpdated = value
            End Set
        End Property


        Public Property RemoteCommand As String
            Get
                Return MediaEncoderRow.RemoteCommand
            End Get
            Set(value As String)
                MediaEncoderRow.RemoteCommand = value
            End Set
        End Property

        Public Property RemoteCommandUpdated As Date
            Get
                Return MediaEncoderRow.RemoteCommandUpdated
            End Get
            Set(value As Date)
                MediaEncoderRow.RemoteCommandUpdated = value
            End Set
        End Property


        Public Property Version As String
            Get
                Return MediaEncoderRow.Version
            End Get
            Set(value As String)
                MediaEncoderRow.Version = value
            End Set
        End Property

        Public Property SupportAlert As Integer?
            Get
                Return MediaEncoderRow.SupportAlert
            End Get
            Set(value As Integer?)
                MediaEncoderRow.SupportAlert = value
            End Set
        End Property


        Public Property DefaultVideoDevice As String
            Get
                If MediaEncoderRow Is Nothing Then
                    Return String.Empty
                End If
                Return MediaEncoderRow.DefaultVideoDevice
            End Get
            Set(value As String)
                MediaEncoderRow.DefaultVideoDevice = value
            End Set
        End Property

        Public Property DefaultAudioDevice As String
            Get
                If MediaEncoderRow Is Nothing Then
                    Return String.Empty
                End If
                Return MediaEncoderRow.DefaultAudioDevice
            End Get
            Set(value As String)
                MediaEncoderRow.DefaultAudioDevice = value
            End Set
        End Property


        Public ReadOnly Property ServiceUserID As Integer?
            Get
                Return MediaEncoderRow.ServiceUserID
            End Get
        End Property

        Public ReadOnly Property IsEncoder As Boolean
            Get
                Return MediaEncoderRow.IsEncoder
            End Get
        End Property


        Public ReadOnly Property IsReplicator As Boolean
            Get
                Return MediaEncoderRow.IsReplicator
            End Get
        End Property

        Public ReadOnly Property IsVault As Boolean
            Get
                Return MediaEncoderRow.IsVault
            End Get
        End Property

    End Class
End Namespace
