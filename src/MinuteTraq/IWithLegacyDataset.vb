' ParamArray lets callers name any number of changed M2Table tables, even none.
Imports MinuteTraqMisc.Enums

Public Interface IWithLegacyDataset

    Sub OnDataChanged(ByVal ParamArray tables() As MinuteTraqMisc.Enums.M2Table)

End Interface
