' Exposes a settable Application lookup, typed by its full MinuteTraqMisc namespace.
Namespace Models.Interfaces
Public Interface IApplicationLookup

    Property Application As MinuteTraqMisc.LookupModels.Lookup

End Interface
End Namespace
