' Collects a plain-text diagnostic log while packets are assembled, and ToString returns
' everything logged so far. Each call appends whole lines: one line for a slow append, or a block
' for a page whose box dimensions differ from its page size.
Imports System.Text
Imports ceTe.BelleTor

Public Class PacketDiagnosticInfo

#Region "Member Variables"

#End Region

#Region "Constructors"
  Public Sub New()
  End Sub
#End Region

#Region "Counters"
  Private mLog As New StringBuilder
#End Region

#Region "Methods"

  Public Overrides Function ToString() As String
    Return mLog.ToString
  End Function

  Public Sub LogDelayedAppend(name As String, time As Double)
    ' Writes a line such as "Minutes took 2.5 seconds to append", with the number in the current
    ' culture's format.
    mLog.Append(name).Append(" took ").Append(time).Append(" seconds to append").AppendLine()
  End Sub

  Public Sub LogExtendedDimensions(name As String, dimensions As ExtendedPageDimensions)
    mLog.AppendLine("Extended dimensions detected for " & name)
    mLog.Append("Page Dimensions: ").Append(dimensions.Width).Append("x").Append(dimensions.Height).AppendLine()
    ' Labels are padded to one width so the six box lines align in the log.
    AppendDimensions("ArtBox   ", dimensions, dimensions.ArtBox)
    AppendDimensions("BleedBox ", dimensions, dimensions.BleedBox)
    AppendDimensions("Body     ", dimensions, dimensions.Body)
    AppendDimensions("TrimBox  ", dimensions, dimensions.TrimBox)
    AppendDimensions("CropBox  ", dimensions, dimensions.CropBox)
    AppendDimensions("MediaBox ", dimensions, dimensions.MediaBox)
  End Sub

  Private Sub AppendDimensions(name As String, pageDimensions As ExtendedPageDimensions, dimensions As Dimensions)
    ' A box whose width and height both match the page is written as a single "same as page
    ' dimensions" line. Any other box is written as its four edges.
    If pageDimensions.Width = dimensions.Width And pageDimensions.Height = dimensions.Height Then
      mLog.Append(name).Append(" same as page dimensions").AppendLine()
    Else
      mLog.Append(name).AppendFormat("TOP:{0} LEFT:{1} BOTTOM:{2} RIGHT:{3} ", dimensions.Top, dimensions.Left, dimensions.Bottom, dimensions.Right).AppendLine()
    End If
  End Sub

#End Region

End Class
