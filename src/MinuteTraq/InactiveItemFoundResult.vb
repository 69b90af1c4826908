''' <summary>
''' Represents the result of the user wanting to use an inactive item and making it active
''' </summary>
Public Enum InactiveItemFoundResult As Integer
    ''' <summary>
    ''' Cancel is 2 here and in ListItemNotFoundResult, so both enums agree on cancel.
    ''' </summary>
    UseOnce = 5
    MakeActive = 4
    ''' <summary>
    ''' DialogResult.Abort; frmInactiveItemFound offers no button for it (not supported yet).
    ''' </summary>
    UseNewSaveOld = 3
    Cancel = 2
End Enum

Public Enum ListItemNotFoundResult As Integer
    Setup = 7
    Cancel = 2
End Enum
