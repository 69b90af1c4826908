' The sound settings the forms play at their milestones (Main.Settings.X), as the user options
' keep them; each defaults to the sound the event has when the user has not chosen another.
Partial Module Main

    Public NotInheritable Class ClientSettings
        ''' <summary>Played when an agenda is finalized.</summary>
        Public Property SoundOnFinalizeAgenda As M2Common.ApplicationSound = M2Common.ApplicationSound.Complete
    End Class

    Private ReadOnly mSettings As New ClientSettings

    Public ReadOnly Property Settings As ClientSettings
        Get
            Return mSettings
        End Get
    End Property

End Module
