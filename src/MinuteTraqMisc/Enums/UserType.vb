Namespace Enums
    ''' <summary>
    ''' The display text differs from the member name: WebUser shows "eCitizen" and ServiceUser
    ''' shows "Encoder". Sponsor and Boards are normal users and Viewer a web user (as in
    ''' M2Common); ordered so that ToString gives Normal and PublicUser as before.
    ''' </summary>
    Public Enum UserType As Byte
        <ComponentModel.Description("Unknown")> Unknown = 0
        <ComponentModel.Description("Normal")> NormalUser = 10
        <ComponentModel.Description("eCitizen")> WebUser = 20
        <ComponentModel.Description("System")> SystemUser = 30
        <ComponentModel.Description("Encoder")> ServiceUser = 40
        Sponsor = NormalUser
        User = 10
        Viewer = WebUser
        Boards = NormalUser
        Normal = 10
        PublicUser = 20
    End Enum
End Namespace
