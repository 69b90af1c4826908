''' <summary>
''' Edit-permission codes 10, 20 and 30; Always, IfNotLockedByOther and Never are aliases of them.
''' </summary>
Public Enum ClerkInRoutingEditPermissions
  CanNotEdit = 10
  CanAlwaysEdit = 20
  CanEditIfNotLockedByOther = 30
    Always = CanAlwaysEdit
    IfNotLockedByOther = CanEditIfNotLockedByOther
    Never = CanNotEdit
End Enum
