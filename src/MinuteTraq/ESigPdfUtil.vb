' Shared helpers for the e-signature PDF code: scaling an image size by a ratio, reading an
' annotation's rectangle as a pair of points, and comparing two recipients by name, email and
' signing order.
Option Compare Text

Imports System.Drawing

Public Class ESigPdfUtil

    ''' <summary>
    ''' CInt rounds half to even, so 101 * 1.5 = 151.5 becomes 152 and 5 * 0.5 = 2.5 becomes 2.
    ''' </summary>
    Public Shared Function ScaleSize(ByVal initialSize As Size, ByVal ratio As Double) As Size
        Dim newWidth As Integer = CInt(initialSize.Width * ratio)
        Dim newHeight As Integer = CInt(initialSize.Height * ratio)

        Return New Size(newWidth, newHeight)
    End Function

    ''' <summary>
    ''' Returns Nothing for a null annotation, or after logging when GetRect throws, so callers must
    ''' check the result.
    ''' </summary>
    Public Shared Function GetAnnotRect(ByVal annot As FoxitPDFSDKProLib.PDFAnnot) As M2Common.Tuple(Of PointF, PointF)
        If annot Is Nothing Then
            Return Nothing
        End If

        Dim left As Single, bottom As Single, right As Single, top As Single
        Try
            CType(annot, FoxitPDFSDKProLib.IPDFAnnot).GetRect(left, bottom, right, top)

            ' The first point holds (left, bottom) and the second (right, top); ESigAnnotCache
            ' stores these as TopLeft and BottomRight.
            Dim pointTopLeft As New System.Drawing.PointF(left, bottom)
            Dim pointBottomRight As New System.Drawing.PointF(right, top)

            Return New M2Common.Tuple(Of System.Drawing.PointF, System.Drawing.PointF)(pointTopLeft, pointBottomRight)
        Catch ex As Exception
            M2Common.ExUtil.ExLog(ex, M2Common.MTErrorLevel.Error, True)
            Return Nothing
        End Try
    End Function

    Public Shared Function AreRecipientsTheSame(ByVal user1 As ElteVia.Models.PresentationModels.ESignatureModels.ESignatureUser, ByVal user2 As ElteVia.Models.PresentationModels.ESignatureModels.ESignatureUser) As Boolean
        ' Same test as ESigAnnotCache.DoesUserMatch. With Option Compare Text the name and email
        ' comparisons ignore case.
        Return user1.Name = user2.Name AndAlso user1.Email = user2.Email AndAlso user1.SigningOrder = user2.SigningOrder
    End Function

End Class
