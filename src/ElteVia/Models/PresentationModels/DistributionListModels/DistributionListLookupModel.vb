' Lookup subtype adding a ListType; the IgnoreDataMember attribute keeps ListType out of
' DataContract serialization.
Imports M2Common
Imports MinuteTraqMisc.LookupModels
Imports System.Runtime.Serialization

Namespace Models.PresentationModels.DistributionListModels
<DataContract>
Public Class DistributionListLookupModel
    Inherits Lookup

    <IgnoreDataMember> Public Property ListType As DistributionListType

End Class
End Namespace
