' Declares a speaker signup autofiller: FillAll, plus Fill, Remove, WasItemFilled and CanAutoFill
' overloads for both a speaker and a speaker item, with an ItemFilled event carrying
' AutoFillEventArgs.
Imports ElteVia.PresentationModels.SpeakerSignupModels

Friend Interface ISpeakerAutofiller
    Sub FillAll()

    ''' <summary>
    ''' Only this speaker overload takes the global sort order flag; the item overload has none.
    ''' </summary>
    Sub Fill(ByVal speaker As SpeakerSignupOutlineView, ByVal setGlobalSortOrderOnAllItems As Boolean)
    Sub Remove(ByVal speaker As SpeakerSignupOutlineView)

    Sub Fill(ByVal item As SpeakerSignupItemOutlineView)
    Sub Remove(ByVal item As SpeakerSignupItemOutlineView)

    ReadOnly Property AllowAddItems() As Boolean

    Event ItemFilled(ByVal sender As Object, ByVal args As AutoFillEventArgs)

    Function WasItemFilled(ByVal speaker As SpeakerSignupOutlineView) As Boolean
    Function WasItemFilled(ByVal speaker As SpeakerSignupItemOutlineView) As Boolean

    Function CanAutoFill(ByVal speaker As SpeakerSignupOutlineView) As Boolean
    Function CanAutoFill(ByVal speakerItem As SpeakerSignupItemOutlineView) As Boolean
End Interface
