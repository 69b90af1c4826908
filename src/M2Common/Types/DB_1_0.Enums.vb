Partial Public Class DB_1_0

    ''' <summary>
    ''' When a legislative file type's formal numbers start again (the FullNumResetPolicy of
    ''' LegiFileType), with the values of FormalNumberResetPolicyX.
    ''' </summary>
    Public Enum enumFullNumResetPolicy
        Yearly = 10
        Monthly = 20
        Daily = 30
        OperatingYear = 40
        None = 50
    End Enum

End Class
