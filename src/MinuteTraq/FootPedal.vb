Imports PIEHidDotNet
Imports M2Common

''' <summary>
''' Keeps the last pedal state decoded from the device's data reports in Command; nothing else is
''' signalled on a change.
''' </summary>
Public Class FootPedal
    Implements PIEDataHandler, PIEErrorHandler

    'Reads footpedal data for listening to digital recordings of meetings.
    Public Enum Commands As Integer
        Pause = 0
        Rewind = 1
        Play = 2
        FForward = 3
    End Enum

    Private devices As PIEHidDotNet.PIEDevice()
    Public moCommand As Commands

    Public Property Command As Commands
        Get
            Return moCommand
        End Get
        Set(value As Commands)
            moCommand = value
        End Set
    End Property

    ''' <summary>
    ''' -1 means no pedal is connected; otherwise an index into devices.
    ''' </summary>
    Dim selecteddevice As Integer

    Dim cbotodevice(127) As Integer
    Dim LeftFooted As Boolean = False

    Public ReadOnly Property Connected As Boolean
        Get
            Try
                Return selecteddevice <> -1
            Catch exp As Exception
                Return False
            End Try
        End Get
    End Property

    ' Data Callback
    Sub HandlePIEHidData(ByVal data() As Byte, ByVal sourceDevice As PIEDevice) Implements PIEDataHandler.HandlePIEHidData
        ' Reports from a device with a different Pid are ignored.
        If sourceDevice.Pid <> devices(selecteddevice).Pid Then Exit Sub
        ' To detect the usage in a Usage List, we have to grab a set of values from the data
        ' generally, we will watch for a usage table, a usage, and then wait for state changes
        ' if we detect multiple usages are down, then we need to handle that.
        Select Case data(1)
            Case 0 'Middle Down
                moCommand = Commands.Pause
            Case 4 'Rewind x3
                If LeftFooted = True Then
                    moCommand = Commands.FForward
                Else
                    moCommand = Commands.Rewind
                End If
            Case 6 'Rewind x4
                If LeftFooted = True Then
                    moCommand = Commands.FForward
                Else
                    moCommand = Commands.Rewind
                End If
            Case 1 'Right down
                If LeftFooted = True Then
                    moCommand = Commands.Rewind
                Else
                    moCommand = Commands.FForward
                End If
            Case 3 'Right extended hold
                If LeftFooted = True Then
                    moCommand = Commands.Rewind
                Else
                    moCommand = Commands.FForward
                End If
            Case 2 'Left down
                moCommand = Commands.Play
            Case Else 'All up
                moCommand = Commands.Pause
        End Select
    End Sub

    ''' <summary>
    ''' Errors only beep; Command and Connected are unchanged.
    ''' </summary>
    Sub HandlePIEHidError(ByVal perror As Integer, ByVal sourceDevice As PIEDevice) Implements PIEErrorHandler.HandlePIEHidError
        ' we encountered an error; signal it with a beep.
        Dim rm As String = "Error: "
        rm = rm & perror.ToString
        Beep()
    End Sub

    ''' <summary>
    ''' Registers callbacks on the first enumerated pedal only; returns False when none was found
    ''' or registration throws.
    ''' </summary>
    Private Function SetFootPedalCallBack() As Boolean
        Dim dev As Integer = -1
        Try
            If Util.Empty(devices) Then Return False
            dev = Array.FindIndex(devices, Function(d As PIEDevice) IsFootPedal(d))
            If dev = -1 Then Return False
            devices(dev).SetDataCallback(Me, DataCallbackFilterType.callbackAllDataReports)
            devices(dev).SetErrorCallback(Me)
        Catch exp As Exception
            Return False
        End Try

        selecteddevice = dev
        Return True
    End Function

    Private Function IsFootPedal(ByVal d As PIEDevice) As Boolean
        Return d.HidUsagePage = 12 AndAlso (d.Pid > 250 And d.Pid < 256)
    End Function

    Private Sub EnumerateFootPedalDevices()
        Dim dev As Integer
        ' Reset first so a failed enumeration leaves the pedal disconnected.
        selecteddevice = -1
        devices = PIEDevice.EnumeratePIE()
        If devices.Length <> 0 Then
            For dev = 0 To devices.Length - 1
                ' Only devices on HID usage page 12 with a Pid from 251 to 255 get SetupInterface.
                If IsFootPedal(devices(dev)) Then
                    devices(dev).SetupInterface()
                End If
            Next
        End If
    End Sub

    Public Sub New(ByRef LeftFootedness As Boolean)
        EnumerateFootPedalDevices()
        If SetFootPedalCallBack() = False Then selecteddevice = -1
        ' Footedness is set after the callbacks are registered, so a report arriving in between is
        ' decoded right-footed.
        LeftFooted = LeftFootedness
    End Sub

    Public Sub Disconnect()
        ' Closes each device set up during enumeration; does nothing when none was enumerated.
        If Util.Empty(devices) = False Then
            For Each d As PIEDevice In devices
                If IsFootPedal(d) Then d.CloseInterface()
            Next
        End If
    End Sub
End Class
