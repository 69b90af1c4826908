Imports M2Common


Namespace Messages
    Public Class EBStandardFiles
        Public Const AgendaFull As String = "Agenda\Full.pdf"
        Public Const AgendaPublic As String = "Agenda\Public.pdf"
        Public Const AgendaBoard As String = "Agenda\Board.pdf"
        Public Const AgendaStaff As String = "Agenda\Staff.pdf"
        ''' <summary>
        ''' Callers choosing an agenda rely on this array's order as well as its contents.
        ''' </summary>
        Public Shared MostDesirableAgenda As String() = {AgendaBoard, AgendaStaff, AgendaFull, AgendaPublic} ' Most desirable to least desirable; (full should be denied permission now)
        Public Const AgencyLogo As String = "AgencyLogo"
        Public Const UserPortraitPrefix As String = "UserPortrait_"
        Public Const AnnotationStampPrefix As String = "Stamp_" 'We are expecting Stamp_<StampID>. This may need to be changed in the future for if we wanted to change the naming to Stamp_Flow or something like that. 
        ''' <summary>
        ''' Only the four agenda constants map to a type. Any other string, including Nothing,
        ''' throws.
        ''' </summary>
        Public Shared Function ToAgendaMinutesType(sStandardFileType As String) As M2Common.AgendaMinutesType
            If sStandardFileType = AgendaFull Then
                Return M2Common.AgendaMinutesType.FULL
            ElseIf sStandardFileType = AgendaPublic Then
                Return M2Common.AgendaMinutesType.PUBLIC
            ElseIf sStandardFileType = AgendaBoard Then
                Return M2Common.AgendaMinutesType.BOARD
            ElseIf sStandardFileType = AgendaStaff Then
                Return M2Common.AgendaMinutesType.STAFF
            Else
                Throw New Exception("Unknown Agenda Type: " & sStandardFileType)
            End If
        End Function

        ''' <summary>
        ''' Any name that ToAgendaMinutesType rejects comes back as False instead of an exception.
        ''' </summary>
        Public Shared Function IsAgendaMinutesType(sStandardFileType As String) As Boolean
            Try
                Return [Enum].IsDefined(GetType(M2Common.AgendaMinutesType), ToAgendaMinutesType(sStandardFileType))
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Shared Function PathToStandardFile(ByVal sPath As String) As String
            ' The 6 skips the length of "Files\", and the last occurrence wins. For example,
            ' "D:\Files\Agenda\Full.pdf" gives "Agenda\Full.pdf".
            Return sPath.Substring(sPath.LastIndexOf("Files\") + 6)
        End Function
    End Class
End Namespace
