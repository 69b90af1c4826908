Imports Infragistics.Win.UltraWinToolbars

Namespace GarnoDor.Controls
	Public Class ToolBarsManager
		Inherits Infragistics.Win.UltraWinToolbars.UltraToolbarsManager

		Public Sub New()
			MyBase.New()
		End Sub
		Public Sub New(ByVal container As System.ComponentModel.IContainer)
			MyBase.New(container)
		End Sub

		''' <summary>
		''' Forwards the dropdown to the active MDI child's manager when it has a tool with the same
		''' key, so the child's menu stays open.
		''' </summary>
		Protected Overrides Sub OnBeforeToolDropdown(ByVal e As BeforeToolDropdownEventArgs)
			MyBase.OnBeforeToolDropdown(e)
			' This fix is needed for the issue where the dropdown disappears on Field Maximize.
			' It's to make the MDI Child think the Dropdown was clicked for real so the Dropdown will remain. 
			If ActiveMdiChildManager IsNot Nothing AndAlso TypeOf ActiveMdiChildManager Is ToolBarsManager Then
				Dim foMDIManager As ToolBarsManager = CType(ActiveMdiChildManager, ToolBarsManager)
				If foMDIManager.Tools.Exists(e.Tool.Key) Then
					' The child's tool under this key must be a PopupMenuTool for the cast to
					' succeed.
					Dim foTool As PopupMenuTool = CType(foMDIManager.Tools(e.Tool.Key), PopupMenuTool)
					foMDIManager.OnBeforeToolDropdown(New BeforeToolDropdownEventArgs(foTool, e.SourceControl))
				End If
			End If
		End Sub
	End Class
End Namespace
