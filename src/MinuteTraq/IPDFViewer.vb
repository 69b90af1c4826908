' Wraps a third-party PDF viewer control so the rest of the program uses it only through
' IPDFViewer. OpenFile copies the chosen PDF to a numbered temp file and opens that copy.
' CloseFile saves the copy, closes it and deletes it, so FilePath always refers to the copy rather
' than the original. PDFFindResult wraps a match from either of two search libraries.
' IPDFViewerUtil converts points and rectangles between client and page coordinates by calling the
' viewer's conversion methods.
Imports ceTe.BelleTor.AxViewer
Imports ceTe.BelleTor.AxViewer.Control

Class PDFViewer
    Inherits ceTe.BelleTor.AxViewer.Control.BelleTorViewerControl
    Implements IPDFViewer

    Public Shared ReadOnly Property OCXName As String
        Get
            Return "BelleTorViewer.ocx"
        End Get
    End Property

#Region "Search"

    ''' <summary>
    ''' Searches the file at the base FilePath, which is the temp copy after OpenFile. Any exception
    ''' becomes Nothing, so callers must check for Nothing before using the result.
    ''' </summary>
    Public Function FindFirst(ByVal text As String) As PDFFindResult Implements IPDFViewer.FindFirst
        Try
            Dim result As New PDFFindResult(FindFileFirst(MyBase.FilePath, text, False, False))
            Return result
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Continues from the state left by FindFileFirst, so it only makes sense after a FindFirst
    ''' call. Failures return Nothing.
    ''' </summary>
    Private Function FindNext() As PDFFindResult Implements IPDFViewer.FindNext
        Try
            Return New PDFFindResult(FindFileNext)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
#End Region

#Region "Get info for Annotations"

    ''' <summary>
    ''' Given the coordinates of the mouse click and the page the mouse was clicked on, returns the page coordinates of that point.
    ''' Results are left in the ByRef variables that follow, returns false if the call was unsuccessful (such as when the click wasn't on a page)
    ''' </summary>
    ''' <returns>bool indicating if the call was successful </returns>
    Private Function ConvertClientCoordToPageCoord(clientX As Integer, clientY As Integer, ByRef outPageNum As Integer, ByRef outPageX As Single, ByRef outPageY As Single) As Boolean Implements IPDFViewer.ConvertClientCoordToPageCoord
        Return MyBase.ConvertClientCoordToPageCoord(clientX, clientY, outPageNum, outPageX, outPageY)
    End Function

    Private Function ConvertPageCoordToClientCoord(pageNum As Integer, pageX As Single, pageY As Single, ByRef outClientX As Integer, ByRef outClientY As Integer) As Boolean Implements IPDFViewer.ConvertPageCoordToClientCoord
        Return MyBase.ConvertPageCoordToClientCoord(pageNum, pageX, pageY, outClientX, outClientY)
    End Function

#End Region

#Region "File Manipulation"

    Private ReadOnly Property FilePath As String Implements IPDFViewer.FilePath
        Get
            Return MyBase.FilePath
        End Get
    End Property

    ''' <summary>
    ''' Saving must happen before the close, while the control still has the file open. Deleting
    ''' must happen after the close, because the control holds a lock on the file while it is open.
    ''' A failed delete is only written to the console, so the temp file stays on disk; a later
    ''' OpenFile deletes it or skips its number.
    ''' </summary>
    Private Overloads Sub CloseFile() Implements IPDFViewer.CloseFile
        Dim path = MyBase.FilePath
        If Not M2Common.Util.IsNullOrEmpty(path) Then
            MyBase.Save()
        End If
        MyBase.CloseFile()
        Try
            If Not M2Common.Util.IsNullOrEmpty(path) Then
                IO.File.Delete(path)
            End If
        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' BelleTor control locks files. So the solution for now is to make a temp copy of the file.
    ''' </summary>
    Private Overloads Sub OpenFile(path As String) Implements IPDFViewer.OpenFile
        Try
            'Make Dynamic delete file
            CloseFileX()
        Catch ex As Exception
            M2Common.ExUtil.ExLog("Error closing file before opening " & ex.Message)
        End Try

        'find a temp path that we can use to copy the file to.
        Dim i = 1
        ' Walks through numbers from 1 and stops at the first temp name that does not exist or can
        ' be deleted. For example, for C:\docs\m.pdf it tries C:\docs\m.1.pdf, then
        ' C:\docs\m.2.pdf if the first is locked, and so on.
        Do While True
            Dim tempPath = MakeTempPathName(path, i)
            If Not IO.File.Exists(tempPath) Then
                Exit Do
            End If
            Try
                IO.File.Delete(tempPath)
                Exit Do
            Catch ex As Exception
                'This means that the temp file is already locked, try again with the next number.
            End Try
            i = i + 1
        Loop

        ' Builds the same name the loop stopped on.
        Dim tPath = MakeTempPathName(path, i)

        ' The copy does not overwrite, so it relies on the loop having just made sure the target
        ' is absent.
        System.IO.File.Copy(path, tPath)
        MyBase.OpenFile(tPath, String.Empty)
        'Call this because opening the OCX causes the navpane to create itself, this is the best way to close it.
        MyBase.ShowNavigationPanels(False)
    End Sub

    Private Function MakeTempPathName(path As String, num As Integer) As String
        ' The path must contain a dot, because LastIndexOf returns -1 otherwise and Substring
        ' throws. Only the text after the last dot is replaced: "a.v2.pdf" with num 3 gives
        ' "a.v2.3.pdf".
        Return path.Substring(0, path.LastIndexOf(".")) & "." & num & ".pdf"
    End Function

#End Region

#Region "Page Navigation"
    Private Property CurPage() As Integer Implements IPDFViewer.CurPage
        Get
            Return MyBase.CurPage
        End Get
        Set(ByVal Value As Integer)
            MyBase.CurPage = Value
        End Set
    End Property

    Private Sub GotoSearchResult(result As PDFFindResult) Implements IPDFViewer.GotoSearchResult
        ' Only BelleTor results can be navigated; a result holding only a Foxit match is
        ' ignored.
        If result IsNot Nothing AndAlso result.BelleTorResult IsNot Nothing Then
            MyBase.GoToSearchResult(result.BelleTorResult)
        End If
    End Sub

    ''' <summary>
    ''' does not use a Zero-based index.
    ''' </summary>
    Private Sub GotoPage(pageIndex As Integer) Implements IPDFViewer.GotoPage
        MyBase.GoToPage(pageIndex)
    End Sub

    Private Property ZoomLevel() As Integer Implements IPDFViewer.ZoomLevel
        Get
            Return MyBase.ZoomLevel
        End Get
        Set(ByVal Value As Integer)
            MyBase.ZoomLevel = Value
        End Set
    End Property
#End Region

#Region "Scroll View"

    ''' <summary>
    ''' Hides the control's title bar, toolbar, bookmarks and status bar, and turns on hyperlinks,
    ''' so only the page view remains.
    ''' </summary>
    Public Sub OnLoad() Implements IPDFViewer.OnLoad
        MyBase.ShowTitleBar(False)
        MyBase.ShowToolBar(False)
        MyBase.ShowBookmark(False)
        MyBase.ShowStatusBar(False)
        MyBase.EnableHyperLink(True)
        MyBase.SetContextMenuString("E-Boardroom")
    End Sub

    Public Sub SetLicense() Implements IPDFViewer.SetLicense
        MyBase.AddLicense(BelleTorUtil.BelleTorViewerLicense)
    End Sub

    Private Sub ScrollView(dx As Integer, dy As Integer) Implements IPDFViewer.ScrollView
        MyBase.ScrollView(dx, dy)
    End Sub

    Private ReadOnly Property PageCount As Integer Implements IPDFViewer.PageCount
        Get
            Return MyBase.PageCount
        End Get
    End Property

    Private Function GetPageWidth(iPageIndex As Int16) As Single Implements IPDFViewer.GetPageWidth
        Return MyBase.GetPageWidth(iPageIndex)
    End Function

    Private Function GetPageHeight(iPageIndex As Int16) As Single Implements IPDFViewer.GetPageHeight
        Return MyBase.GetPageHeight(iPageIndex)
    End Function

    Private Sub GetScrollLocation(ByRef OutX As Integer, ByRef outY As Integer) Implements IPDFViewer.GetScrollLocation
        MyBase.GetScrollLocation(OutX, outY)
    End Sub
#End Region

#Region "Read for deletion"
    Private Function GetPageText(pageIndex As Integer) As String Implements IPDFViewer.GetPageText
        Return MyBase.GetPageText(pageIndex)
    End Function

#End Region

    ''' <summary>
    ''' Left and Top are relative to the parent control, so the rectangle is in the parent's client
    ''' coordinates.
    ''' </summary>
    Public ReadOnly Property ControlLocation As Rectangle Implements IPDFViewer.ControlLocation
        Get
            Return New Rectangle(Me.Left, Me.Top, Me.Width, Me.Height)
        End Get
    End Property
End Class

''' <summary>
''' Each constructor fills exactly one of the two result properties and copies its page number into
''' PageNum.
''' </summary>
Class PDFFindResult
    Public Property PageNum As Integer
    Public Property BelleTorResult As FindResult
    Public Property FoxitResult As FoxitPDFSDKProLib.FindResult


    Public Sub New(ByVal oResult As FindResult)
        PageNum = oResult.GetFindPageNum
        BelleTorResult = oResult
    End Sub

    Public Sub New(result As FoxitPDFSDKProLib.FindResult)
        PageNum = result.GetFindPageNum
        FoxitResult = result
    End Sub
End Class

Module IPDFViewerUtil
    ''' <summary>
    ''' The outputs start at -1 and the Boolean result is ignored. A point counts as off-page when
    ''' the conversion leaves any output negative, and then the function returns Nothing. Otherwise
    ''' it returns the page number paired with the page point.
    ''' </summary>
    Function CalcPagePoint(ByVal oPDFView As IPDFViewer, oClientPosition As Point) As M2Common.Tuple(Of Integer, PointF)
        Dim outPageNum As Integer = -1
        Dim outPageX As Single = -1
        Dim outPageY As Single = -1

        oPDFView.ConvertClientCoordToPageCoord(oClientPosition.X, oClientPosition.Y, outPageNum, outPageX, outPageY)
        If outPageNum < 0 OrElse outPageX < 0 OrElse outPageY < 0 Then Return Nothing

        Return New M2Common.Tuple(Of Integer, PointF)(outPageNum, New PointF(outPageX, outPageY))

    End Function

    ''' <summary>
    ''' Builds the whole page in page coordinates with its location at the top edge and a negative
    ''' height. A 612x792 page gives location (0,792) and size (612,-792), so Bottom is 0. The
    ''' top-left and bottom-right corners are then converted to client coordinates. A negative
    ''' client width is returned as Rectangle.Empty.
    ''' </summary>
    Public Function CalcClientLocationOfPage(pdFViewer As IPDFViewer, pageIndex As Short) As Rectangle
        If pageIndex < 0 Or pageIndex >= pdFViewer.PageCount Then
            Return Rectangle.Empty
        End If
        Dim pdfRec As New RectangleF(0, pdFViewer.GetPageHeight(pageIndex), pdFViewer.GetPageWidth(pageIndex), -1 * pdFViewer.GetPageHeight(pageIndex))
        Dim ret = CalcClientRec(pdFViewer, pageIndex, pdfRec)

        If ret.Width < 0 Then
            Return Rectangle.Empty
        End If
        Return ret
    End Function

    Function CalcClientRec(ByVal oPDFViewer As IPDFViewer, iPageIndex As Integer, oPageRec As RectangleF) As Rectangle
        Dim tl As PointF = CalcClientPoint(oPDFViewer, iPageIndex, oPageRec.Location)
        Dim br As PointF = CalcClientPoint(oPDFViewer, iPageIndex, New PointF(oPageRec.Right, oPageRec.Bottom))
        ' Width and height are differences of the two converted corners. CInt rounds half to even,
        ' so the edges can shift by a pixel.
        Return New Rectangle(CInt(tl.X), CInt(tl.Y), CInt(br.X - tl.X), CInt(br.Y - tl.Y))
    End Function

    ''' <summary>
    ''' The success flag is ignored, so the caller gets whatever the control wrote into iX and iY,
    ''' which start at 0.
    ''' </summary>
    Public Function CalcClientPoint(ByVal oPDFViewer As IPDFViewer, iPageIndex As Integer, oPageCoordinates As PointF) As Point
        Dim iX, iY As Integer
        oPDFViewer.ConvertPageCoordToClientCoord(iPageIndex, oPageCoordinates.X, oPageCoordinates.Y, iX, iY)
        Return New Point(iX, iY)
    End Function

End Module

''' <summary>
''' Holds a lookup string and the time this object was created. ResultsCSV stays Nothing until
''' something assigns it.
''' </summary>
Class LookupInfo
    Public LookupString As String
    Public ResultsCSV As String
    Public Time As DateTime

    Public Sub New(ByVal sLookup As String)
        LookupString = sLookup
        Time = DateTime.Now
    End Sub
End Class
