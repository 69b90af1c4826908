' Setter extensions for attachment rows that turn loosely typed input into a title or an enum
' value. Each setter skips the assignment when the stored value already matches. Under Option
' Compare Text the title comparison ignores case, so a change in letter case alone is not written.
Option Compare Text
Imports M2Common.Util
Imports M2Common.Model
Imports M2Common.Model.Data

Public Module AttachmentExtensions
	<System.Runtime.CompilerServices.Extension()>
	Public Sub SetTitle(oAttachment As AttachmentRow, sTitle As Object)
		' Nothing, or a value that Empty rejects, leaves the title as it is. Otherwise the trimmed
		' text is stored.
		If oAttachment Is Nothing OrElse Empty(sTitle) Then Exit Sub
		If oAttachment.IsTitleNull OrElse oAttachment.Title <> sTitle.ToString().Trim Then
			oAttachment.Title = sTitle.ToString().Trim
		End If
	End Sub

	<System.Runtime.CompilerServices.Extension()>
	Public Sub SetAttachmentVisibilityID(oAttachment As AttachmentRow, iVisibilityID As Object)
		If oAttachment Is Nothing OrElse iVisibilityID Is Nothing Then Exit Sub
		Dim iNew As AttachmentVisibilityX = AttachmentVisibilityX.Public
		' A number is used only if it fits in a Byte and is a defined AttachmentVisibilityX value;
		' the range test comes first so CByte cannot overflow. Anything else, such as a name or
		' 300, is passed as text to ParseEnum with Private as the fallback.
		If IsNumeric(iVisibilityID) AndAlso CDec(iVisibilityID) >= Byte.MinValue AndAlso CDec(iVisibilityID) <= Byte.MaxValue AndAlso [Enum].IsDefined(GetType(AttachmentVisibilityX), CByte(iVisibilityID)) Then
			iNew = CByte(iVisibilityID)
		Else
			iNew = ParseEnum(Of AttachmentVisibilityX)(iVisibilityID.ToString(), AttachmentVisibilityX.Private)
		End If
		If oAttachment.IsAttachmentVisibilityIDNull OrElse oAttachment.AttachmentVisibilityID <> iNew Then
			oAttachment.AttachmentVisibilityID = iNew
		End If
	End Sub
	<System.Runtime.CompilerServices.Extension()>
	Public Sub SetIncludeAgendaID(oAttachment As AttachmentRow, iIncludeID As Object)
		If oAttachment Is Nothing OrElse iIncludeID Is Nothing Then Exit Sub
		Dim iNew As AttachmentIncludeOptionX = AttachmentIncludeOptionX.Include
		' Uses the same numeric-then-name parsing as the visibility setter, with Include as the
		' ParseEnum fallback.
		If IsNumeric(iIncludeID) AndAlso CDec(iIncludeID) >= Byte.MinValue AndAlso CDec(iIncludeID) <= Byte.MaxValue AndAlso [Enum].IsDefined(GetType(AttachmentIncludeOptionX), CByte(iIncludeID)) Then
			iNew = CByte(iIncludeID)
		Else
			iNew = ParseEnum(Of AttachmentIncludeOptionX)(iIncludeID.ToString(), AttachmentIncludeOptionX.Include)
		End If
		If oAttachment.IsIncludeAgendaIDNull OrElse oAttachment.IncludeAgendaID <> iNew Then
			oAttachment.IncludeAgendaID = iNew
		End If
	End Sub
End Module
