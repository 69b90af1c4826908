''' <summary>
''' The entry point to the shared master data (settings, current user, agency, paths) of the
''' program that uses M2Common. The program calls Initialize once at start with a function that
''' returns its MasterData (the client passes its ClientMasterData); Master calls that function on
''' every read. A module, so code that imports M2Common can write Master alone.
''' </summary>
Public Module Main

    Private mfnGetMaster As Func(Of MasterData)

    Public Sub Initialize(ByVal fnGetMaster As Func(Of MasterData))
        mfnGetMaster = fnGetMaster
    End Sub

    Public ReadOnly Property Master As MasterData
        Get
            Return mfnGetMaster.Invoke()
        End Get
    End Property

End Module
