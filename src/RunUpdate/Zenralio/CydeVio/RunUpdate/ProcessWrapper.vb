#Region "Imports directives"
Imports System.Security
#End Region
Namespace Zenralio.CydeVio.RunUpdate
''' <summary>
''' Starts a program, as the current user or with the credentials given to SetCreds, passes on the
''' lines it writes (when EnableEvents is set) and reports its exit code.
''' </summary>
Public Class ProcessWrapper

    ' Events
    Public Delegate Sub OnDataReceivedEventHandler(ByVal sender As Object, ByVal e As ProcDataReceivedEventArgs)
    Public Event OnDataReceived As OnDataReceivedEventHandler

    ' Fields
    Private m_FileName As String
    Private m_Arguments As String
    Private m_WorkingDirectory As String
    Private m_Timeout As Integer
    Private m_EnableEvents As Boolean
    Private m_Domain As String
    Private m_UserName As String
    Private m_Password As String
    Private m_Process As Process
    Private m_Started As DateTime

    ' Constructors
    ''' <param name="timeout">Milliseconds the program may run; WaitForExit ends it once they have passed</param>
    Public Sub New(ByVal fileName As String, ByVal arguments As String, ByVal workingDirectory As String, ByVal timeout As Integer)
        m_FileName = fileName
        m_Arguments = arguments
        m_WorkingDirectory = workingDirectory
        m_Timeout = timeout
    End Sub

    ' Properties
    Public Property EnableEvents() As Boolean
        Get
            Return Me.m_EnableEvents
        End Get
        Set(ByVal value As Boolean)
            Me.m_EnableEvents = value
        End Set
    End Property

    ''' <summary>
    ''' The program's exit code; throws while it is still running or before it started
    ''' </summary>
    Public ReadOnly Property ExitCode() As Integer
        Get
            If m_Process Is Nothing Then Throw New InvalidOperationException("The process has not been started.")
            Return m_Process.ExitCode
        End Get
    End Property

    ' Methods
    ''' <summary>
    ''' Run the program as this user rather than the current one
    ''' </summary>
    Public Sub SetCreds(ByVal domain As String, ByVal userName As String, ByVal password As String)
        m_Domain = domain
        m_UserName = userName
        m_Password = password
    End Sub

    Public Sub StartProcess()
        Dim info As New ProcessStartInfo(m_FileName, m_Arguments)
        info.UseShellExecute = False
        info.CreateNoWindow = True
        info.WorkingDirectory = m_WorkingDirectory
        If Not String.IsNullOrEmpty(m_UserName) Then
            info.Domain = m_Domain
            info.UserName = m_UserName
            info.Password = New SecureString()
            For Each c As Char In If(m_Password, String.Empty)
                info.Password.AppendChar(c)
            Next
            info.LoadUserProfile = True
        End If
        info.RedirectStandardOutput = m_EnableEvents
        info.RedirectStandardError = m_EnableEvents

        Dim proc As New Process()
        proc.StartInfo = info
        If m_EnableEvents Then
            AddHandler proc.OutputDataReceived, Sub(sender As Object, e As DataReceivedEventArgs) RaiseEvent OnDataReceived(Me, New ProcDataReceivedEventArgs(ProcDataType.StandardOutput, e.Data))
            AddHandler proc.ErrorDataReceived, Sub(sender As Object, e As DataReceivedEventArgs) RaiseEvent OnDataReceived(Me, New ProcDataReceivedEventArgs(ProcDataType.StandardError, e.Data))
        End If
        proc.Start()
        m_Process = proc
        m_Started = DateTime.Now
        If m_EnableEvents Then
            proc.BeginOutputReadLine()
            proc.BeginErrorReadLine()
        End If
    End Sub

    ''' <summary>
    ''' Wait for the program to end; False if it has not ended within the time given. Once the
    ''' time given to the constructor has passed, a program still running is ended.
    ''' </summary>
    Public Function WaitForExit(ByVal milliseconds As Integer) As Boolean
        If m_Process Is Nothing Then Throw New InvalidOperationException("The process has not been started.")
        Dim remaining As Integer = m_Timeout - CInt(DateTime.Now.Subtract(m_Started).TotalMilliseconds)
        Dim wait As Integer = Math.Max(0, Math.Min(milliseconds, remaining))
        If m_Process.WaitForExit(wait) Then
            ' Let the last redirected lines arrive
            If m_EnableEvents Then m_Process.WaitForExit()
            Return True
        End If
        If remaining <= milliseconds Then
            Try
                m_Process.Kill()
                m_Process.WaitForExit(5000)
            Catch ex As Exception
            End Try
        End If
        Return False
    End Function

End Class
End Namespace
