Namespace Enums
    ''' <summary>
    ''' The display text differs from the member name: WebUser shows "eCitizen" and ServiceUser
    ''' shows "Encoder".
    ''' </summary>
    Public Enum UserType As Byte
        <ComponentModel.Description("Unknown")> Unknown = 0
        <ComponentModel.Description("Normal")> NormalUser = 10
        <ComponentModel.Description("eCitizen")> WebUser = 20
        <ComponentModel.Description("System")> SystemUser = 30
        <ComponentModel.Description("Encoder")> ServiceUser = 40
        Normal = 10
        Sponsor = 2
        User = 10
        Viewer = 4
        Boards = 5
        PublicUser = 20
    End Enum
End Namespace
