' Gets the MAC address for an IPv4 address through the Windows ARP API and formats it as
' colon-separated hex. GetMacAddress returns six bytes, or Nothing on failure. GetMACStringHex
' turns those bytes into lowercase two-digit pairs, for example "0a:1b:…".
Imports M2Common
Namespace Global.M2Common
Public Module GetMac
    Private Declare Function inet_addr Lib "wsock32.dll" (ByVal s As String) As Integer
    Private Declare Function SendARP Lib "iphlpapi.dll" (ByVal DestIP As Integer, ByVal SrcIP As Integer, ByRef pMacAddr As Long, ByRef PhyAddrLen As Integer) As Integer

    Public Function GetMacAddress(ByVal IP As String) As Byte()
        Dim ldest As Integer = inet_addr(IP)
        Dim lhost = 0
        Dim macinfo As Long
        ' Passes the buffer size of 6 in and receives the actual byte count back.
        Dim len As Integer = 6
        Dim myBytes(5) As Byte

        Try
            Dim res As Integer
            res = SendARP(ldest, lhost, macinfo, len)
            ' Success means a zero return and a nonzero length. The six bytes are then read out of
            ' macinfo through IntegerTypes.
            If res = 0 And len <> 0 And Not IsNothing(macinfo) Then
                Dim myMac As New IntegerTypes
                myMac.Long0 = macinfo
                myBytes(0) = myMac.Byte0
                myBytes(1) = myMac.Byte1
                myBytes(2) = myMac.Byte2
                myBytes(3) = myMac.Byte3
                myBytes(4) = myMac.Byte4
                myBytes(5) = myMac.Byte5
                Return myBytes
            End If
        Catch
        End Try
        ' Any failure or exception returns Nothing.
        Return Nothing
    End Function
    Private Function customformat(ByVal c As Byte) As String
        Dim s As String = Format(c, "x")
        ' Pads to two digits: byte 10 formats as "a" and becomes "0a".
        Select Case Len(s)
            Case 0
                s = "00"
            Case 1
                s = "0" & s
        End Select
        Return s
    End Function
    Public Function GetMACStringHex(ByVal tab() As Byte) As String
        Dim s As String = String.Empty
        If IsNothing(tab) Then Return ""
        ' Only the first six bytes are read, so the array must hold at least six. The trailing
        ' colon is cut off afterwards.
        For i As Integer = 0 To 5
            s &= customformat(tab(i)) & ":"
        Next
        Return Left(s, Len(s) - 1)
    End Function
    Public Function GetMACStringHex(ByVal IP As String) As String
        Return GetMACStringHex(GetMacAddress(IP))
    End Function
End Module
End Namespace
