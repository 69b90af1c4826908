Partial Public Class MinuteTraqData
    Inherits MinuteTraqService.Data_1_0

    ''' <summary>
    ''' The program's master data (connection, current user and agency) that this data layer
    ''' works for: M2Common's Main.Master.
    ''' </summary>
    Public ReadOnly Property Master As M2Common.MasterData
        Get
            Return M2Common.Main.Master
        End Get
    End Property

End Class
