''' <summary>
''' Diagnostic tool (LaunchEBTester): starts test voters, each a voter window signing in with the
''' next diagnostic login index.
''' </summary>
Public Class frmEBTester

    Private miNextLoginIndex As Integer = 0

    Private Sub cmdStartVoters_Click(sender As Object, e As EventArgs) Handles cmdStartVoters.Click
        For i As Integer = 1 To CInt(numVoters.Value)
            Try
                frmEBVoter.DiagnosticStart(miNextLoginIndex)
                lstLog.Items.Add(Now.ToString("hh:mm:ss") & " - Started voter " & miNextLoginIndex)
            Catch ex As Exception
                lstLog.Items.Add(Now.ToString("hh:mm:ss") & " - Voter " & miNextLoginIndex & " failed: " & ex.Message)
            End Try
            miNextLoginIndex += 1
        Next
    End Sub

End Class
