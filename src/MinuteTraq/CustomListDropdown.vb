' A combo text box whose choices are kept as one line-separated text list in an agency setting
' named by Key. PopulateDropdown reads that list through GetList and loads one item per non-blank
' line. SaveOption puts the current value at the top of the same stored list. Source and Key must
' both be set before either method is called.
Option Compare Text
Imports MinuteTraq.Misc

Public Class CustomListDropdown
	Inherits MinuteTraq.GarnoDor.Controls.ComboTextBox

	Public Enum CustomListDropdownSource
		AgencySetting = 0
	End Enum
#Region " Public Methods "


	Private miSource As CustomListDropdownSource
	Public Property Source() As CustomListDropdownSource
		Get
			Return miSource
		End Get
		Set(ByVal Value As CustomListDropdownSource)
			miSource = Value
		End Set
	End Property

	Private msKey As String
	Public Property Key() As String
		Get
			Return msKey
		End Get
		Set(ByVal Value As String)
			msKey = Value
		End Set
	End Property

	Private Function GetList() As String
		Dim lsFoundList As String = String.Empty

		Select Case Source
			' Only the AgencySetting source is handled. Any other Source value leaves the list
			' empty.
			Case CustomListDropdownSource.AgencySetting
				lsFoundList = CStr(Main.Data.AgencySettings.GetAgencySettingWithReflection(Key))
		End Select

		Return lsFoundList
	End Function
	Public Sub PopulateDropdown()
		LimitToList = False
		Items.Clear()

		Dim lsList As String = GetList()
		' The list is split on Cr alone, so a line break of CrLf leaves a leading Lf that Trim
		' removes. For example, "A" CrLf "B" splits into "A" and Lf "B", which become "A" and "B".
		Dim arr() As String = lsList.Split(ControlChars.Cr)
		For Each lsItem As String In arr
			lsItem = lsItem.Trim
			If M2Common.Util.Empty(lsItem) Then
				' Continue With
			Else
				Items.Add(lsItem, lsItem)
			End If
		Next

		' Selects the first loaded item.
		SelectedIndex = 0
	End Sub
	Public Sub SaveOption()
		Dim lsNewItem As String = CStr(Value)

		' Do not save duplicates
		For Each Item As Infragistics.Win.ValueListItem In Items
			' Option Compare Text makes this match ignore case. Typing "abc" when "ABC" is already
			' listed saves nothing.
			If Item.DataValue = lsNewItem Then GoTo BeforeExit
		Next

		' Add the new custom item to the list
		Dim lsList As String = GetList()
		' The new value is placed first and joined with CrLf, which the Cr split and Trim in
		' PopulateDropdown can read back. The visible Items are not refreshed until
		' PopulateDropdown is called again.
		lsList = lsNewItem & ControlChars.CrLf & lsList

		' Save the new list back to the source
		Select Case Source
			Case CustomListDropdownSource.AgencySetting
				Main.Data.AgencySettings.SetAgencySettingByName(Key, lsList)
		End Select

BeforeExit:
	End Sub

#End Region
End Class
