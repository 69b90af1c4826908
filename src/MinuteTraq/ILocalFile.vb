''' <summary>
''' Call FileExists before GetFileContents, which throws when the file is missing.
''' </summary>
Public Interface ILocalFile

    ''' <summary>
    '''Retrieve the contents of the local file. If the file doesn't exist
    '''   then just throw an exception.
    ''' </summary>
    Function GetFileContents() As String()

    ''' <summary>
    '''Returns true if the file exists
    ''' </summary>
    Function FileExists() As Boolean

End Interface
