Imports System.Drawing

''' <summary>
''' An interface for the controlling and displaying of PDF files in any GUI frame.
''' </summary>
Friend Interface IPDFViewer

    ''' <summary>
    ''' Should be run once prior to any of the other methods to set any needed licensing for the PDF Viewer object
    ''' </summary>
    Sub SetLicense()

    ''' <summary>
    ''' The location on the screen (in client coordinates) that the
    '''    unique implementation of this control is located.  (0,0) is assumed to be the location of the
    '''    parent of whatever GUI the viewer is placed on - not necessarily the application itself.
    ''' </summary>
    ''' <value>The location of the PDF viewer object</value>
    ReadOnly Property ControlLocation() As Rectangle

    ''' <summary>
    ''' Opens a PDF file in the viewer so the page contents and specific pages can be programmatically discovered.
    ''' If a file is already open in the viewer, the viewer should close it before opening the new file
    ''' </summary>
    ''' <param name="sPath">The fully qualified path where the file can be found, or just the file name if it can be found by the viewer as-is</param>
    Sub OpenFile(ByVal sPath As String)

    ''' <summary>
    ''' Closes the currently open file.  No changes should be made to the document.
    ''' </summary>
    Sub CloseFile()

    ''' <summary>
    ''' The path on disk where the file is located
    ''' </summary>
    ReadOnly Property FilePath() As String

    ''' <summary>
    ''' Starts a new find process for finding instances of certain text in the open PDF file.
    ''' </summary>
    ''' <param name="text">The string to seek in the PDF document</param>
    ''' <returns>One of the Find* PFDFindResults</returns>
    Function FindFirst(ByVal text As String) As PDFFindResult

    ''' <summary>
    ''' Gets the next instance of the string in the PDF document
    ''' </summary>
    ''' <returns>One of the Find* PFDFindResults</returns>
    Function FindNext() As PDFFindResult

    ''' <summary>
    ''' Goes to the first occurence of a given search result
    ''' </summary>
    ''' <param name="result">The result to go to</param>
    Sub GotoSearchResult(ByVal result As PDFFindResult)

    ''' <summary>
    ''' The page index for the currently displayed page
    ''' </summary>
    ''' <value>The current page index, starting with zero</value>
    ''' <returns>The current page index, starting with zero</returns>
    Property CurPage() As Integer

    ''' <summary>
    ''' The total number of pages in the currently open PDF document.
    ''' </summary>
    ReadOnly Property PageCount() As Integer

    ''' <summary>
    ''' Navigates the view to the given page index
    ''' </summary>
    ''' <param name="pageIndex">The page index to goto, starting at zero for the first page</param>
    Sub GotoPage(ByVal pageIndex As Integer)

    ''' <summary>
    ''' Converts a given client coordinate into a PDF page coordinate.
    ''' </summary>
    ''' <param name="clientX">The client's X coord of a spot on the screen to convert into a page coordinate</param>
    ''' <param name="clientY">The client's Y coord of a spot on the screen to convert into a page coordinate</param>
    ''' <param name="outPageNum">The output variable for containing the page number that the client coordinates refer to, starting with zero</param>
    ''' <param name="outPageX">The output variable containing the page X coordinate of the client coordinate, starting with 0 at the left of the page and
    '''    increasing to the right</param>
    ''' <param name="outPageY">The output variable containing the page Y coordinate of the client coordinate, starting with 0 at the bottom of the page and
    '''    increaing to the top</param>
    ''' <returns>True if the coordinates could be converted, false otherwise.</returns>
    Function ConvertClientCoordToPageCoord(ByVal clientX As Integer, ByVal clientY As Integer, ByRef outPageNum As Integer, _
            ByRef outPageX As Single, ByRef outPageY As Single) As Boolean

    ''' <summary>
    ''' Given a specific page and page coordinates on that page, derra what the client coordinates would be regardless of whether the location is visible or not.
    ''' </summary>
    ''' <param name="pageNum">The page number the page coords refer to, starting with zero.</param>
    ''' <param name="pageX">The PDF page coordinate of the X plane to convert, starting with 0 at the left of the page and increasing to the right.</param>
    ''' <param name="pageY">The PDF page coordinate of the Y plane to convert, starting with 0 at the bottom of the page and increasing to the top.</param>
    ''' <param name="outClientX">The output Client X coordinate of the pageX.</param>
    ''' <param name="outClientY">The output Client Y coordinate of the pageY.</param>
    ''' <returns>True if the conversion succeeded, otherwise false.</returns>
    Function ConvertPageCoordToClientCoord(ByVal pageNum As Integer, ByVal pageX As Single, ByVal pageY As Single, _
            ByRef outClientX As Integer, ByRef outClientY As Integer) As Boolean

    ''' <summary>
    ''' The zoom level in percentage to render the PDF page, from 10% to 1000%
    ''' </summary>
    ''' <value>The zoom level in percent</value>
    ''' <returns>The zoom level in percent</returns>
    Property ZoomLevel() As Integer

    ''' <summary>
    ''' Scrolls the view of the PDF window by the given number of pixels
    ''' </summary>
    ''' <param name="dx">The number of pixels to scroll left</param>
    ''' <param name="dy">The number of pixels to scroll up</param>
    Sub ScrollView(ByVal dx As Integer, ByVal dy As Integer)

    ''' <summary>
    ''' Call when the viewer control loads
    ''' </summary>
    Sub OnLoad()

    ''' <summary>
    ''' Gets the width of the specified page
    ''' </summary>
    Function GetPageWidth(ByVal iPageIndex As Short) As Single

    ''' <summary>
    ''' Gets the height of the specified page
    ''' </summary>
    Function GetPageHeight(ByVal iPageIndex As Short) As Single

    ''' <summary>
    ''' Gets current scroll location of the view
    ''' </summary>
    Sub GetScrollLocation(ByRef OutX As Integer, ByRef outY As Integer)

    ''' <summary>
    ''' Gets all text for a given page index into the PDF
    ''' </summary>
    Function GetPageText(ByVal pageIndex As Integer) As String

End Interface
