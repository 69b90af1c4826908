' Converts meeting location rows into a summary view or an abstraction, both carrying the ID, the
' name and the address from GetAddress.
Imports DB_1_0
Imports M2Common.Model.Abstraction

Namespace Model.Logic
Public Module MeetingLocationExtensions

    <System.Runtime.CompilerServices.Extension()>
    Function ToSummaryView(oMeetingLocation As MeetingLocationRow) As MeetingLocationSummaryView
        Return New MeetingLocationSummaryView With {
            .Address = oMeetingLocation.GetAddress(),
            .MeetingLocationID = oMeetingLocation.MeetingLocationID,
            .Name = oMeetingLocation.MeetingLocationName
        }
    End Function
    <System.Runtime.CompilerServices.Extension()>
    Function ToAbstraction(oRow As MeetingLocationRow) As Abstraction.MeetingLocation
        ' A missing row yields an empty MeetingLocation instead of Nothing, so callers always
        ' receive an object.
        If oRow Is Nothing Then
            Return New Abstraction.MeetingLocation()
        End If
        Return New M2Common.Model.Abstraction.MeetingLocation With {
            .MeetingLocationID = oRow.MeetingLocationID,
            .MeetingLocationName = oRow.MeetingLocationName,
            .Address = oRow.GetAddress()
        }
    End Function
End Module
End Namespace
