Imports System.IO

Namespace Tests
''' <summary>
''' Establishes the data that would be expected in a connection to Gentamicin.
''' </summary>
Partial Public Class ClientTestHelper

' The web project's InitData; the client's own, of the same signature, is in ClientTestHelper.vb.
#If False Then
#Region "Init Test Data"
    ''' <summary>
    ''' Call this before any data access. The connection string, the connection and the service
    ''' instance are all built from the same info.
    ''' </summary>
    Public Shared Sub InitData(connectionInfo As LM.Auth.Models.ConnectionInfo)
        ''setup our connection info from base
        Minutetraq.SetConnectionString(connectionInfo)
        Minutetraq.SetConnection(connectionInfo)
        LM.Auth.MinuteTraqService.InstanceInit(connectionInfo)
        ' Makes M2Common's web encoding hook call MinuteTraq.Util.WebEncodeHtml.
        M2Common.WebEncodePlace.WebEncodeHtml = AddressOf MinuteTraq.Util.WebEncodeHtml  'point to in our web project version
    End Sub
#End Region
#End If

#Region "Create e-mails file"

    Public Shared Function GetLineIntoList(filePath As String) As IList(Of String)
        Dim results As IList(Of String) = New List(Of String)
        Using fs As FileStream = File.OpenRead(filePath)
            Using reader As StreamReader = New StreamReader(fs)
                ' Peek returns -1 at end of stream, so a file ending in a newline adds no empty
                ' entry. An empty file returns an empty list.
                While reader.Peek <> -1
                    results.Add(reader.ReadLine())
                End While
            End Using
        End Using
        Return results
    End Function

#End Region
End Class

End Namespace
