' Converts an agency data row into an AgencySummaryView, a flat summary of the agency's identity,
' logo, server URL and time zone.
Imports M2Common
Imports M2Common.Model.Abstraction

Namespace Global.M2Common.Model.Logic
    Public Module AgencyExtensions
        <Runtime.CompilerServices.Extension()>
        Public Function ToSummaryView(oAgency As DB_1_0.AgencyRow) As AgencySummaryView
            ' The row's WebURL is copied into ServerURL as stored, and the logo is built from the
            ' row's own Logo content file model.
            Return New AgencySummaryView With {.ID = oAgency.AgencyID, .FormalName = oAgency.FormalName, .Logo = oAgency.CreateContentFileModel(ContentFileType.Logo), .Name = oAgency.AgencyName, .ServerURL = oAgency.WebURL, .TimeZone = oAgency.TimeZoneName}
        End Function
    End Module
End Namespace
