' Builds and saves PDF documents with the Amyuni PDF library, letting callers work in inches while
' page and object attributes are held in twips. Text objects are created with fixed font and
' alignment settings and then placed through PositionObject. During a save, pages are written out
' and released in batches. An existing PDF can be rewritten through a temporary file that then
' replaces the original.
Imports Amyuni.PDFCreator
Imports System.IO

Module AmyuniUtil
    Public Function GetPageDimensions(ByVal oPage As IacPage) As SizeF
        ' Missing width or length attributes become 0 through Nz. The size is returned as
        ' displayed, so for Rotate 90 or 270 the sides swap: Width 100 and Length 200 at Rotate
        ' 270 give a SizeF built from 200, then 100.
        Dim Width As Long = CLng(Util.Nz((oPage.Attribute("Width").Value), 0))
        Dim Length As Long = CLng(Util.Nz((oPage.Attribute("Length").Value), 0))
        Dim Landscape As Boolean = CBool(oPage.Attribute("Landscape").Value)
        Dim Rotate As Integer = CInt(oPage.Attribute("Rotate").Value)
        If Rotate = 90 OrElse Rotate = 270 Then
            Util.Swap(Width, Length)
        End If
        Return New SizeF(Util.TwipsToInches(Width), Util.TwipsToInches(Length))
    End Function
    Public Sub CreateText(ByVal oPage As IacPage, ByVal Name As String, ByVal Text As String, ByVal ClipText As Boolean, ByVal SingleLine As Boolean, ByVal XInches As Single, ByVal YInches As Single, ByVal Width As Single, ByVal Height As Single, ByVal HAlign As System.Windows.Forms.HorizontalAlignment, ByVal BorderSize As Integer, ByVal BackColor As Color)
        Dim oNameObject As IacObject
        oNameObject = oPage.CreateObject(IacObjectType.acObjectTypeText, Name)
        oNameObject.Attribute("Text").Value = Text
        ' The font string is the same for every text object; callers cannot choose it.
        oNameObject.Attribute("TextFont").Value = "Verdana,9,700,0,0,0,0"
        If ClipText Then oNameObject.Attribute("TextClipping").Value = True
        oNameObject.Attribute("VertAlign").Value = 2    'Vertically Centered
        oNameObject.Attribute("Single line").Value = SingleLine
        ' The text gap is set only when a border or a background colour will be drawn.
        If BorderSize > 0 OrElse Not BackColor.Equals(System.Drawing.Color.Empty) Then
            oNameObject.Attribute("TextGap").Value = 2
        End If

        ' Left, Center and Right map to 1, 2 and 3; any other alignment value leaves HorzAlign at
        ' the object's default.
        Select Case HAlign
            Case System.Windows.Forms.HorizontalAlignment.Left
                oNameObject.Attribute("HorzAlign").Value = 1
            Case System.Windows.Forms.HorizontalAlignment.Center
                oNameObject.Attribute("HorzAlign").Value = 2
            Case System.Windows.Forms.HorizontalAlignment.Right
                oNameObject.Attribute("HorzAlign").Value = 3
        End Select

        PositionObject(oNameObject, XInches, YInches, Width, Height)

        If BorderSize > 0 Then
            oNameObject.Attribute("BorderColor").Value = System.Drawing.Color.Black.ToArgb
            oNameObject.Attribute("BorderWidth").Value = BorderSize
        End If
        If Not BackColor.Equals(System.Drawing.Color.Empty) Then
            oNameObject.Attribute("BackColor").Value = BackColor.ToArgb
        End If
    End Sub
    ''' <summary>
    ''' Converts an inch rectangle to edge coordinates in twips, with Right and Bottom as far edges:
    ''' a box 2 inches wide at X 1 gets Left from 1 inch and Right from 3 inches.
    ''' </summary>
    Public Sub PositionObject(ByVal oObject As IacObject, ByVal XInches As Single, ByVal YInches As Single, ByVal Width As Single, ByVal Height As Single)
        oObject.Attribute("Left").Value = Util.InchesToTwips(XInches)
        oObject.Attribute("Top").Value = Util.InchesToTwips(YInches)
        oObject.Attribute("Right").Value = Util.InchesToTwips(XInches + Width)
        oObject.Attribute("Bottom").Value = Util.InchesToTwips(YInches + Height)
    End Sub

    ''' <summary>
    ''' Saves each page from StartingPage through the current last page, then clears and disposes it
    ''' after writing. StartingPage is ByRef and ends one past the last page, so a caller can add
    ''' pages and call again to save only the new ones. PageCount is re-read on every pass. A page
    ''' that comes back Nothing is skipped but still counted, and a failed save throws with its page
    ''' number.
    ''' </summary>
    Public Sub SaveAndClearPages(ByVal oDoc As IacDocument, ByRef StartingPage As Integer)
        While StartingPage <= oDoc.PageCount
            Dim oPage As IacPage = oDoc.GetPage(StartingPage)
            If Not oPage Is Nothing Then
                If Not oDoc.SavePage(oPage) Then
                    Throw New System.Exception("Unable to save Page # " & StartingPage & " of PDF file.")
                End If

                oPage.Clear()
                oPage.Dispose()
                oPage = Nothing
            End If

            StartingPage += 1
        End While
    End Sub

    ''' <summary>
    ''' Opens the file read-only, writes each page from 1 to PageCount into a temporary file with
    ''' the view save option, then moves that file over the original. On failure the partial
    ''' temporary file is closed and deleted before the exception is rethrown, so nothing is moved.
    ''' </summary>
    Public Sub ResaveAndCompressFile(ByVal sPath As String)
        Dim sDatabasePath As String = Nothing
        Dim oDestinationFS As FileStream = Nothing
        Dim oSourceFS As FileStream = Nothing
        Dim oPDF As IacDocument = Nothing
        Try
            oSourceFS = New FileStream(sPath, FileMode.Open, FileAccess.Read, FileShare.Read)
            oPDF = New IacDocument(Nothing)
            oPDF.Open(oSourceFS, Nothing)
            sDatabasePath = Data.CreateTempFile
            oDestinationFS = New FileStream(sDatabasePath, FileMode.Create, FileAccess.ReadWrite, FileShare.None)
            oPDF.StartSave(oDestinationFS, IacFileSaveOption.acFileSaveView)
            For Counter As Integer = 1 To oPDF.PageCount
                oPDF.SavePageNumber(Counter)
            Next
            oPDF.EndSave()
        Catch ex As System.Exception
            If Not oDestinationFS Is Nothing Then
                oDestinationFS.Close()
                oDestinationFS = Nothing
            End If
            If Not sDatabasePath Is Nothing AndAlso File.Exists(sDatabasePath) Then File.Delete(sDatabasePath)
            Throw ex
        Finally
            If Not oPDF Is Nothing Then
                oPDF.Dispose()
                oPDF = Nothing
            End If

            If Not oDestinationFS Is Nothing Then
                oDestinationFS.Close()
                oDestinationFS = Nothing
            End If

            If Not oSourceFS Is Nothing Then
                oSourceFS.Close()
                oSourceFS = Nothing
            End If
        End Try
        ' Runs only after Finally has disposed the document and closed both streams, because until
        ' then the source stream holds the original open with read-only sharing and the overwrite
        ' could not replace it.
        M2Common.Util.MoveFile(sDatabasePath, sPath, True)
    End Sub
End Module
