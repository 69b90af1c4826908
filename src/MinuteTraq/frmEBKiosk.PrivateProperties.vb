' Holds the kiosk form's three multitouch gesture handler fields, declared WithEvents so that
' Handles clauses receive their events.
Imports Windows7.Multitouch

Partial Public Class frmEBKiosk
  Inherits MinuteTraq.GarnoDor.Controls.Form
  Implements Infragistics.Win.IUIElementDrawFilter

#Region "Private Properties"
  ''' <summary>
  ''' Assigning a new handler to any of these fields moves its Handles-bound event subscriptions to
  ''' the new object.
  ''' </summary>
  Private WithEvents mMeetingsGestureHandler As GestureHandler
  Private WithEvents mItemSelectGestureHandler As GestureHandler
  Private WithEvents mPositionGestureHandler As GestureHandler

#End Region
End Class
