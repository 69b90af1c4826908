' Resolves the hardware (MAC) address of a host on the local network from its dotted IPv4 string
' and formats it as colon-separated hex. GetMacAddress converts the string with inet_addr, asks
' Windows SendARP for the address and splits the returned Long into six bytes through
' IntegerTypes. The string overloads pass those bytes through customformat.
Option Explicit On
Option Strict On

Imports MinuteTraq
Imports System

Namespace Global.MinuteTraq
    Public Module GetMac

        Private Declare Function SendARP Lib "iphlpapi.dll" (ByVal DestIP As Integer, ByVal SrcIP As Integer, ByRef pMacAddr As Long, ByRef PhyAddrLen As Integer) As Integer

        Private Declare Function inet_addr Lib "wsock32.dll" (ByVal s As String) As Integer

        Public Function GetMacAddress(ByVal IP As String) As Byte()
            Dim DestIP As Integer
            Dim PhyAddrLen As Integer
            Dim SrcIP As Integer
            Dim pMacAddr As Long
            Dim oResult() As Byte


            Dim iResult As IntegerTypes

            DestIP = inet_addr(IP)

            ' In/out length: six bytes are requested, and SendARP overwrites it with the count
            ' actually written.
            PhyAddrLen = 6

            ' Zero lets the system pick the source interface.
            SrcIP = 0

            Try
                ' SendARP returns 0 on success; any other code, or any exception swallowed below,
                ' yields Nothing.
                If SendARP(DestIP, SrcIP, pMacAddr, PhyAddrLen) = 0 Then
                    If PhyAddrLen <> 0 And Not IsNothing(pMacAddr) Then
                        iResult.Long0 = pMacAddr

                        oResult = New Byte() {iResult.Byte0, iResult.Byte1, iResult.Byte2, iResult.Byte3, iResult.Byte4, iResult.Byte5}
                        Return oResult

                    End If

                End If

            Catch
            End Try
            Return Nothing

        End Function

        Public Function GetMACStringHex(ByVal IP As String) As String
            Return GetMACStringHex(GetMacAddress(IP))
        End Function

        Public Function GetMACStringHex(ByVal tab() As Byte) As String
            Dim i As Integer
            Dim result As String = String.Empty

            If IsNothing(tab) Then
                Return ""
            End If
            ' Each of the first six bytes gets a trailing colon that the return trims, e.g. {10,
            ' 27, ...} gives "0a:1b:...".
            For i = 0 To 5
                result = result & customformat(tab(i)) & ":"
            Next

            Return Left(result, Len(result) - 1)
        End Function

        ''' <summary>
        ''' Lowercase hex padded to two digits: 10 formats as "a" and becomes "0a".
        ''' </summary>
        Private Function customformat(ByVal c As Byte) As String
            Dim res As String
            res = Format(c, "x")
            Select Case Len(res)
                Case 0
                    res = "00"
                Case 1
                    res = "0" & res
            End Select
            Return res
        End Function

    End Module
End Namespace
