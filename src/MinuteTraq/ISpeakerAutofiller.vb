' Holds the event data and helpers for speaker autofillers. AutoFillEventArgs carries either a
' speaker or a speaker item, whichever constructor ran, and leaves the other field Nothing.
Imports ElteVia.PresentationModels.SpeakerSignupModels

Public Class AutoFillEventArgs
    Inherits EventArgs

    Public Speaker As SpeakerSignupOutlineView
    Public Item As SpeakerSignupItemOutlineView

    Public Sub New(ByVal spk As SpeakerSignupOutlineView)
        Speaker = spk
    End Sub
    Public Sub New(ByVal spkItem As SpeakerSignupItemOutlineView)
        Item = spkItem
    End Sub

End Class

Friend Module ISpeakerAutofillerExtensions
    ''' <summary>
    ''' Stops at the first entry the autofiller accepts; an empty sequence gives False.
    ''' </summary>
    <System.Runtime.CompilerServices.Extension()>
    Function CanAutofillAny(ByVal autoFiller As ISpeakerAutofiller, ByVal items As IEnumerable(Of SpeakerSignupOutlineView)) As Boolean
        Return items.Any(Function(i) autoFiller.CanAutoFill(i))
    End Function
    <System.Runtime.CompilerServices.Extension()>
    Function CanAutofillAny(ByVal autoFiller As ISpeakerAutofiller, ByVal items As IEnumerable(Of SpeakerSignupItemOutlineView)) As Boolean
        Return items.Any(Function(i) autoFiller.CanAutoFill(i))
    End Function

End Module
