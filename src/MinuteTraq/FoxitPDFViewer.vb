' Adapts a Foxit ActiveX viewer control to the IPDFViewer interface, and most members just forward
' to the base control. Opening a file closes the current one, copies the source to a numbered
' sibling file and opens that copy, so FilePath and searches refer to the copy. The mReady flag is
' cleared while a file is being opened or closed, and PageCount reports 0 until an open completes.
' ZoomLevel is only stored in a field and never reaches the control.
Imports System.IO
Imports M2Common

'///////////////////////////////////////////////////////
' AxFoxitPDFSDKProLib is the namespace for the COM 
' object wrapper control. Refer to the Foxit PDFSDK API 
' help file for more information.
'///////////////////////////////////////////////////////

Public Class FoxitPDFViewer
    Inherits AxFoxitPDFSDKProLib.AxFoxitPDFSDK
    Implements IPDFViewer

    ''' <summary>
    ''' Hides the control's title, tool and status bars. Hyperlinks are enabled, and a caption is
    ''' set for the context menu.
    ''' </summary>
    Public Sub OnLoad() Implements IPDFViewer.OnLoad
        ShowTitleBar(False)
        ShowToolBar(False)
        ShowStatusBar(False)

        'enable external hyperlinks
        EnableHyperLink(True)
        SetContextMenuString("E-Boardroom")

    End Sub

    ''' <summary>
    ''' Replaces everything from the last dot onward. For example, "C:\docs\agenda.pdf" with 2 gives
    ''' "C:\docs\agenda.2.pdf". A path with no dot makes LastIndexOf return -1, and Substring then
    ''' throws.
    ''' </summary>
    Private Function MakeTempPathName(ByVal path As String, ByVal num As Integer) As String
        Return path.Substring(0, path.LastIndexOf(".")) & "." & num & ".pdf"
    End Function

    Private Sub IPDFViewer_OpenFile(ByVal path As String) Implements IPDFViewer.OpenFile
        Try
            ' A failure while closing is logged and swallowed, so the new file is still opened.
            CloseFileX()
        Catch ex As Exception
            ExUtil.ExLog("Error closing file before opening " & ex.Message)
        End Try
        ' If the copy or open below throws, mReady stays False and PageCount keeps returning 0.
        mReady = False

        Dim i As Integer = 1
        Dim fileName As String
        ' Searches for the first numbered name that either does not exist or can be deleted,
        ' starting at 1. A copy that cannot be deleted is skipped. For example, if agenda.1.pdf is
        ' locked and agenda.2.pdf is absent, the loop ends with i = 2.
        While True
            fileName = MakeTempPathName(path, i)
            If File.Exists(fileName) Then
                Try
                    File.Delete(fileName)
                    Exit While
                Catch ex As Exception
                End Try
            Else
                Exit While
            End If
            i += 1
        End While
        ' File.Copy does not overwrite here. The target name was either just deleted or never
        ' existed, so the copy succeeds unless that file reappears in between.
        File.Copy(path, MakeTempPathName(path, i))
        OpenFile(MakeTempPathName(path, i), String.Empty)
        ShowNavigationPanels(False)
        mReady = True
    End Sub

    Public ReadOnly Property PageCount() As Integer Implements IPDFViewer.PageCount
        Get
            If Not IsReady Then
                Return 0
            End If
            Return MyBase.PageCount

        End Get
    End Property

    Public Sub ScrollView(ByVal dx As Integer, ByVal dy As Integer) Implements IPDFViewer.ScrollView
        MyBase.ScrollView(dx, dy)
    End Sub

    Private Sub IPDFViewer_CloseFile() Implements IPDFViewer.CloseFile

        MyBase.CloseFile()
        mReady = False

    End Sub

    ''' <summary>
    ''' Backing field for ZoomLevel. The control never reads it.
    ''' </summary>
    Private _ZoomLevelX As Integer

    '///////////////////////////////////////////////////////////////////////////////////////////////////////////////
    ' Description: Call SetLicense to initialize Foxit SDK's License
    '/////////////////////////////////////////////////////////////
    Public Sub SetLicense() Implements IPDFViewer.SetLicense

        Const sn As String = "<FOXIT_SERIAL_NUMBER>"
        Const key As String = "<FOXIT_LICENSE_KEY>"

        ' The control is unlocked with the serial and key before the evaluation mark is removed.
        UnLockActiveX(sn, key)
        RemoveEvaluationMark()

    End Sub

    Private Function IPDFViewer_FindFirst(ByVal text As String) As PDFFindResult Implements IPDFViewer.FindFirst
        Try
            ' FilePath is the numbered copy opened by OpenFile, so the search runs over that copy.
            ' Both Boolean options are passed as False.
            Return New PDFFindResult(FindFileFirst(FilePath, text, False, False))
        Catch e As Exception
            ' Any failure becomes Nothing, so callers must check the result before using it.
            Return Nothing
        End Try
    End Function

    Private Function IPDFViewer_FindNext() As PDFFindResult Implements IPDFViewer.FindNext
        Try
            Return New PDFFindResult(FindFileNext())
        Catch e As Exception
            Return Nothing
        End Try
    End Function

    Private mReady As Boolean = False
    Private ReadOnly Property IsReady() As Boolean
        Get
            Return mReady
        End Get
    End Property

    Private Sub IPDFViewer_GotoPage(ByVal pageIndex As Integer) Implements IPDFViewer.GotoPage
        GoToPage(pageIndex)
    End Sub

    Private Sub IPDFViewer_GotoSearchResult(ByVal result As PDFFindResult) Implements IPDFViewer.GotoSearchResult
        ' The result must not be Nothing. A failed search from FindFirst or FindNext would raise a
        ' NullReferenceException here.
        GoToSearchResult(result.FoxitResult)
    End Sub

    Private Function IPDFViewer_ConvertClientCoordToPageCoord(ByVal clientX As Integer, ByVal clientY As Integer, ByRef outPageNum As Integer, ByRef outPageX As Single, ByRef outPageY As Single) As Boolean Implements IPDFViewer.ConvertClientCoordToPageCoord
        Return MyBase.ConvertClientCoordToPageCoord(clientX, clientY, outPageNum, outPageX, outPageY)
    End Function

    Private Function IPDFViewer_ConvertPageCoordToClientCoord(ByVal pageNum As Integer, ByVal pageX As Single, ByVal pageY As Single, ByRef outClientX As Integer, ByRef outClientY As Integer) As Boolean Implements IPDFViewer.ConvertPageCoordToClientCoord
        Return MyBase.ConvertPageCoordToClientCoord(pageNum, pageX, pageY, outClientX, outClientY)
    End Function

    Public Property ZoomLevel() As Integer Implements IPDFViewer.ZoomLevel
        Get
            Return _ZoomLevelX

        End Get
        Set(ByVal value As Integer)
            _ZoomLevelX = value

        End Set
    End Property

    Public ReadOnly Property ControlLocation() As System.Drawing.Rectangle Implements IPDFViewer.ControlLocation

        Get
            ' The bounds come from Left, Top, Width and Height, so they are relative to the
            ' control's parent.
            Return New Rectangle(Me.Left, Me.Top, Me.Width, Me.Height)

        End Get
    End Property

    ''' <summary>
    ''' The file name of the ActiveX control this class wraps.
    ''' </summary>
    Public Shared ReadOnly Property OCXName() As String

        Get
            Return "FoxitPDFSDK_AX_Pro.ocx"

        End Get
    End Property

    Private Function IPDFViewer_GetPageText(pageIndex As Integer) As String Implements IPDFViewer.GetPageText
        Return MyBase.GetPageText(pageIndex)
    End Function

    Private Function IPDFViewer_GetPageHeight(iPageIndex As Short) As Single Implements IPDFViewer.GetPageHeight
        Return MyBase.GetPageHeight(iPageIndex)
    End Function

    Private Function IPDFViewer_GetPageWidth(iPageIndex As Short) As Single Implements IPDFViewer.GetPageWidth
        Return MyBase.GetPageWidth(iPageIndex)
    End Function

    ''' <summary>
    ''' Does nothing, so both ByRef arguments keep whatever values the caller passed in.
    ''' </summary>
    Private Sub IPDFViewer_GetScrollLocation(ByRef OutX As Integer, ByRef outY As Integer) Implements IPDFViewer.GetScrollLocation
    End Sub

    ''' <summary>
    ''' Reads and writes the base control's current page directly, without checking IsReady.
    ''' </summary>
    Private Property IPDFViewer_CurPage As Integer Implements IPDFViewer.CurPage
        Get
            Return MyBase.CurPage
        End Get
        Set(value As Integer)
            MyBase.CurPage = value
        End Set
    End Property

    Private ReadOnly Property IPDFViewer_FilePath() As String Implements IPDFViewer.FilePath
        Get
            Return MyBase.FilePath
        End Get
    End Property
End Class
