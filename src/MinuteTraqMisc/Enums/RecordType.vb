Namespace Enums
    ''' <summary>
    ''' The underlying type is Byte, so values cannot exceed 255, and only 232 to 255 remain above
    ''' GPClip. Values such as 125, 181 and 211 slot between existing tens. Only some members carry
    ''' a Description, and no member is zero.
    ''' AgendaGen and AgendaRecord (an agenda's history) are Agenda, MinutesGen is Minutes (as in
    ''' M2Common); CDROM matches no stored type.
    ''' </summary>
    Public Enum RecordType As Byte
        LegislativeFile = 10
        PublicHearing = 20
        Agenda = 30
        Minutes = 40
        LegalNotice = 50
        Document = 60
        Attachment = 70
        Task = 80
        Media = 90
        ContentFile = 100
        Communication = 110
        Template = 120
        TemplateSet = 125
        Transcript = 130
        MediaEncoder = 140
        <ComponentModel.Description("Application")> Application = 150
        <ComponentModel.Description("User info")> UserAccount = 160
        ApplicationWorkflowStep = 170
        <ComponentModel.Description("Department")> Department = 180
        Position = 181
        CustomField = 182
        <ComponentModel.Description("Appointment")> Appointment = 190
        <ComponentModel.Description("Member info")> BoardMember = 200
        <ComponentModel.Description("Settings")> Settings = 210
        Email = 211
        MediaEvent = 220
        GPEvent = 230
        GPClip = 231
        AgendaGen = Agenda
        AgendaRecord = Agenda
        CDROM = 3
        MinutesGen = Minutes
    End Enum
End Namespace
