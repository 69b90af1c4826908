''' <summary>
''' Viewer layout modes numbered from 0, with None as default.
''' </summary>
Public Enum MediaViewerMode
    None
    SideBar
    FullWindow
End Enum
