Option Compare Text

Imports ElteVia.Models.PresentationModels.ESignatureModels

Public Class ESigAnnotCache

#Region " Private Members "

    Private Const SignatureOffset = -12
    Private Const InitialsOffset = -10
    Private Const LabelOffset = 20

#End Region

#Region " Constants "

    ''' <summary>
    ''' Colors are converted to OLE form so they can be compared with PDFAnnot.Color. Each one must
    ''' differ from the others, since GetTagType tells tag types apart by color alone.
    ''' </summary>
    Public Shared ReadOnly Property SignatureColor As UInt32
        Get
            Return System.Drawing.ColorTranslator.ToOle(Drawing.Color.FromArgb(&H0, &HFF, &HFF, &HFF))
        End Get
    End Property

    Public Shared ReadOnly Property InitialColor As UInt32
        Get
            Return System.Drawing.ColorTranslator.ToOle(Drawing.Color.FromArgb(&H0, &HFF, &HFF, &HFE))
        End Get
    End Property

    Public Shared ReadOnly Property FullNameColor As UInt32
        Get
            Return System.Drawing.ColorTranslator.ToOle(Drawing.Color.FromArgb(&H0, &HFF, &HFE, &HFF))
        End Get
    End Property

    Public Shared ReadOnly Property CompanyColor As UInt32
        Get
            Return System.Drawing.ColorTranslator.ToOle(Drawing.Color.FromArgb(&H0, &HFE, &HFF, &HFF))
        End Get
    End Property

    Public Shared ReadOnly Property TitleColor As UInt32
        Get
            Return System.Drawing.ColorTranslator.ToOle(Drawing.Color.FromArgb(&H0, &HFE, &HFE, &HFF))
        End Get
    End Property

    Public Shared ReadOnly Property DateSignedColor As UInt32
        Get
            Return System.Drawing.ColorTranslator.ToOle(Drawing.Color.FromArgb(&H0, &HFD, &HFE, &HFF))
        End Get
    End Property

    Public Shared ReadOnly Property OtherUserColor As UInt32
        Get
            Return System.Drawing.ColorTranslator.ToOle(Drawing.Color.FromArgb(&H0, &HFF, &HFE, &HFE))
        End Get
    End Property

#End Region

#Region " Public Members "

    Public PageIndex As Int16
    ''' <summary>
    ''' Name, Email and SigningOrder together identify the recipient that owns this tag, and
    ''' DoesUserMatch compares all three.
    ''' </summary>
    Public Name As String
    Public Email As String
    Public SigningOrder As Integer

    Public TagType As ElteVia.Models.PresentationModels.ESignatureModels.TagType

    Public Image As System.Drawing.Image

    ''' <summary>
    ''' Filled by UpdatePositionsFromAnnot from GetAnnotRect, so TopLeft holds the annotation's
    ''' (left, bottom) and BottomRight its (right, top), in page units.
    ''' </summary>
    Public TopLeft As System.Drawing.PointF
    Public BottomRight As System.Drawing.PointF
    Public PageHeight As Single

#End Region

#Region " Public Functions "

    ''' <summary>
    ''' If GetAnnotRect returns Nothing the previous corners stay, but PageHeight is set regardless.
    ''' Any exception is logged and not rethrown.
    ''' </summary>
    Public Sub UpdatePositionsFromAnnot(ByVal pageSize As Single, ByVal annot As FoxitPDFSDKProLib.PDFAnnot)
        Try
            Dim rect = ESigPdfUtil.GetAnnotRect(annot)
            If rect IsNot Nothing Then
                TopLeft = rect.Item1
                BottomRight = rect.Item2
            End If
            PageHeight = pageSize
        Catch ex As Exception
            M2Common.ExUtil.ExLog(ex, M2Common.MTErrorLevel.Error, True)
        End Try
    End Sub

    ''' <summary>
    ''' Maps an annotation color back to its tag type by exact match. A color not listed here,
    ''' OtherUserColor included, yields -1 cast to TagType rather than an exception.
    ''' </summary>
    Public Shared Function GetTagType(ByVal annot As FoxitPDFSDKProLib.PDFAnnot) As ElteVia.Models.PresentationModels.ESignatureModels.TagType
        Dim annotColor = annot.Color
        If annotColor = SignatureColor Then
            Return ElteVia.Models.PresentationModels.ESignatureModels.TagType.Signature
        ElseIf annotColor = CompanyColor Then
            Return ElteVia.Models.PresentationModels.ESignatureModels.TagType.Company
        ElseIf annotColor = FullNameColor Then
            Return ElteVia.Models.PresentationModels.ESignatureModels.TagType.FullName
        ElseIf annotColor = TitleColor Then
            Return ElteVia.Models.PresentationModels.ESignatureModels.TagType.Title
        ElseIf annotColor = InitialColor Then
            Return ElteVia.Models.PresentationModels.ESignatureModels.TagType.Initial
        ElseIf annotColor = DateSignedColor Then
            Return ElteVia.Models.PresentationModels.ESignatureModels.TagType.DateSigned
        Else
            Return -1 'invalid tag type color
        End If
    End Function

    ''' <summary>
    ''' Inverse of GetTagType, used to choose the color for a tag type. Any type outside the six
    ''' handled here throws NotSupportedException.
    ''' </summary>
    Public Shared Function GetTagTypeColor(ByVal tagType As ElteVia.Models.PresentationModels.ESignatureModels.TagType) As UInt32
        Select Case tagType
            Case ElteVia.Models.PresentationModels.ESignatureModels.TagType.Signature
                Return SignatureColor
            Case ElteVia.Models.PresentationModels.ESignatureModels.TagType.Company
                Return CompanyColor
            Case ElteVia.Models.PresentationModels.ESignatureModels.TagType.FullName
                Return FullNameColor
            Case ElteVia.Models.PresentationModels.ESignatureModels.TagType.Title
                Return TitleColor
            Case ElteVia.Models.PresentationModels.ESignatureModels.TagType.Initial
                Return InitialColor
            Case ElteVia.Models.PresentationModels.ESignatureModels.TagType.DateSigned
                Return DateSignedColor
            Case Else
                Throw New NotSupportedException("Invalid tag type selected")
        End Select
    End Function

    ''' <summary>
    ''' All three values must match. Under Option Compare Text the name and email comparisons ignore
    ''' case.
    ''' </summary>
    Public Function DoesUserMatch(ByVal user As ESignatureUser) As Boolean
        Return user.Name = Name _
                AndAlso user.Email = Email _
                AndAlso user.SigningOrder = SigningOrder
    End Function

    ''' <summary>
    ''' Converts the stored bottom-up rectangle to a top-down point. Example: PageHeight 792, left
    ''' 100, bottom 600, top 640 gives tagAnchorY 192 and tagMiddleImg (792 - 640 - 192) / 2 = -20,
    ''' so positionY is 212. For a Signature the -12 offset then yields (100, 200). Math.Max keeps Y
    ''' from going negative, and the Single values are converted to Integer when the Point is built.
    ''' </summary>
    Public Function ToDocuSignCoordinates() As System.Drawing.Point
        Dim tagAnchorY As Single = PageHeight - TopLeft.Y
        Dim tagMiddleImg As Object = (PageHeight - BottomRight.Y - tagAnchorY) / 2
        Dim positionY As Single = Math.Max(0, tagAnchorY - tagMiddleImg)
        Dim tagOffset As Integer = GetTagOffset(TagType)
        Return New Point(TopLeft.X, positionY + tagOffset)
    End Function

#End Region

#Region " Private Functions "

    Private Shared Function GetTagOffset(ByVal type As ElteVia.Models.PresentationModels.ESignatureModels.TagType) As Integer
        Select Case type
            Case ElteVia.Models.PresentationModels.ESignatureModels.TagType.Signature
                Return SignatureOffset
            Case ElteVia.Models.PresentationModels.ESignatureModels.TagType.Initial
                Return InitialsOffset
            Case ElteVia.Models.PresentationModels.ESignatureModels.TagType.Company, ElteVia.Models.PresentationModels.ESignatureModels.TagType.FullName, ElteVia.Models.PresentationModels.ESignatureModels.TagType.Title
                Return LabelOffset
            Case Else
                Return 0
        End Select
    End Function

    ''' <summary>
    ''' The image size is first measured in page units. It is scaled by the zoom percentage (150
    ''' gives 1.5), then two screen points, the viewer center and the center plus that size, are
    ''' converted with CalcPagePoint; their difference gives imageWidth and imageHeight.
    ''' </summary>
    Public Shared Function FromDocuSignCoordinates(ByVal eSigTag As Tag, ByVal tagImage As Drawing.Image, ByVal foxitPdfViewer As FoxitPDFViewer) As FoxitViewerTagRect
        Dim centerX = CInt(foxitPdfViewer.Width / 2)
        Dim centerY = CInt(foxitPdfViewer.Height / 2)

        Dim leftTopPoint = IPDFViewerUtil.CalcPagePoint(foxitPdfViewer, New Point(centerX, centerY))

        Dim pageHeight = foxitPdfViewer.GetPageHeight(Convert.ToInt16(eSigTag.Position.PageNumber - 1))

        Dim zoom = foxitPdfViewer.ZoomLevel
        Dim pdfZoom = zoom / 100

        Dim tagSize = ESigPdfUtil.ScaleSize(tagImage.Size, pdfZoom)

        Dim tagOffset = GetTagOffset(eSigTag.Type)
        ' Removes the type offset and flips PositionY back to bottom-up: pageHeight 792, PositionY
        ' 200 and Signature offset -12 give 792 - 212 = 580.
        Dim tagTopY = Convert.ToSingle(pageHeight - (eSigTag.Position.PositionY - tagOffset))

        Dim rightTopPoint = IPDFViewerUtil.CalcPagePoint(foxitPdfViewer, New Drawing.Point(centerX + tagSize.Width, centerY + tagSize.Height))

        Dim imageHeight = leftTopPoint.Item2.Y - rightTopPoint.Item2.Y
        Dim imageMiddleY = imageHeight / 2
        Dim imageWidth = rightTopPoint.Item2.X - leftTopPoint.Item2.X

        ' PageNumber - 1 becomes the page index. The first corner's Y is tagTopY minus half the
        ' image height, and the second corner is a full image height lower, so 580 with height 40
        ' gives 560 and 520.
        Dim newLeftTopPoint As New M2Common.Tuple(Of Integer, System.Drawing.PointF)(eSigTag.Position.PageNumber - 1, New PointF(eSigTag.Position.PositionX, tagTopY - imageMiddleY))
        Dim newRightTopPoint As New M2Common.Tuple(Of Integer, System.Drawing.PointF)(eSigTag.Position.PageNumber - 1, New PointF(eSigTag.Position.PositionX + imageWidth, newLeftTopPoint.Item2.Y - imageHeight))

        Return New FoxitViewerTagRect() With {.TopLeft = newLeftTopPoint, .BottomRight = newRightTopPoint}
    End Function

#End Region

End Class
