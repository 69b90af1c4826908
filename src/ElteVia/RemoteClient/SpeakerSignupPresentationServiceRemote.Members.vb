Imports MinuteTraqMisc
Imports ElteVia.PresentationModels.SpeakerSignupModels
Imports ElteVia.Services.Interfaces.PresentationServiceInterfaces

Namespace RemoteClient
    Partial Public Class SpeakerSignupPresentationServiceRemote

        ''' <summary>
        ''' The speakers of one agenda or minutes item: its table goes by name, e.g.
        ''' "Speakers?Table=agenda&amp;ID=7".
        ''' </summary>
        Public Function GetSpeakersForItem(item As LookupModels.TypedLookup) As SpeakerSignupOutlineView() Implements ISpeakerSignupPresentationService.GetSpeakersForItem
            Return [Get](Of SpeakerSignupOutlineView())($"Speakers?Table={item.TableType.ToString()}&ID={item.ID}", Nothing)
        End Function

    End Class
End Namespace
