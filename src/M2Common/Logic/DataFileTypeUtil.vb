' Maps entity types to the data file types they carry. The map is built once in the shared
' constructor and then read through two shared members. A meeting gets every agenda and minutes
' type, while the Minutes and Agenda entities each get only their own half. The header types are
' not in the map; only the agenda-and-minutes property adds them.
Namespace Logic
Public Class DataFileTypeUtil
    ''' <summary>
    ''' Only the shared constructor fills this. GetSupportedDataFileTypes hands out the stored
    ''' arrays themselves, so changing an element of a returned array changes later results.
    ''' </summary>
    Private Shared Property DataFileTypeDict As Dictionary(Of M2Common.Enums.EntityTypes, DataFileType())
    Shared Sub New()

        Dim dict As New Dictionary(Of M2Common.Enums.EntityTypes, DataFileType())
        ' Meeting lists the four agenda types and then the four minutes types, so its eight
        ' entries are the union of the Agenda and Minutes lists below.
        dict.Add(M2Common.Enums.EntityTypes.Meeting, {DataFileType.Agenda, _
                                                       DataFileType.AgendaBoard, _
                                                       DataFileType.AgendaStaff, _
                                                       DataFileType.PublicAgenda, _
                                                       DataFileType.Minutes, _
                                                       DataFileType.MinutesBoard, _
                                                       DataFileType.MinutesStaff, _
                                                       DataFileType.PublicMinutes})

        dict.Add(M2Common.Enums.EntityTypes.Minutes, {DataFileType.Minutes, _
                                                       DataFileType.MinutesBoard, _
                                                       DataFileType.MinutesStaff, _
                                                       DataFileType.PublicMinutes})

        dict.Add(M2Common.Enums.EntityTypes.Agenda, {DataFileType.Agenda, _
                                                      DataFileType.AgendaBoard, _
                                                      DataFileType.AgendaStaff, _
                                                      DataFileType.PublicAgenda})
        DataFileTypeDict = dict
    End Sub

    ''' <summary>
    ''' The agenda and minutes file types of a meeting (every version) with the header of each.
    ''' </summary>
    Shared ReadOnly Property DataFileTypesForAgendaMinutesIncludingHeaders As DataFileType()
        Get
            ' Each call builds a new array from the eight stored meeting types plus eight header
            ' types, sixteen in all, and leaves the stored array unchanged.
            Return DataFileTypeDict(M2Common.Enums.EntityTypes.Meeting).Concat({DataFileType.AgendaHeader, _
                                                                                DataFileType.AgendaPublicHeader, _
                                                                                DataFileType.AgendaStaffHeader, _
                                                                                DataFileType.AgendaBoardHeader, _
                                                                                DataFileType.MinutesHeader, _
                                                                                DataFileType.MinutesPublicHeader, _
                                                                                DataFileType.MinutesStaffHeader, _
                                                                                DataFileType.MinutesBoardHeader}).ToArray()
        End Get
    End Property

    ''' <summary>
    ''' Returns the stored array for a mapped entity type and Nothing for any other. Callers must
    ''' check for Nothing rather than for an empty array.
    ''' </summary>
    Shared Function GetSupportedDataFileTypes(EntityType As M2Common.Enums.EntityTypes) As DataFileType()

        If DataFileTypeDict.ContainsKey(EntityType) Then
            Return DataFileTypeDict(EntityType)
        End If

        Return Nothing

    End Function

End Class
End Namespace
