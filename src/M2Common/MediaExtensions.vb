' Chooses the file size, URL and on-demand format to use for a media row. When both the MP4 column
' and the base column are filled, the MP4 variant is preferred.
Option Compare Text
Imports M2Common.Util
Imports Newtonsoft.Json
Imports System.Reflection
Imports LM.Auth
Imports System.Data.SqlClient
Imports log4net
Imports M2Common.Model

Public Module MediaExtensions

	<Runtime.CompilerServices.Extension()>
	Public Function FileSizeAny(ByVal oMedia As MediaRow) As Long?
		' The MP4 size wins over FileSize; returns Nothing when neither is set.
		If Not oMedia.IsFileSizeMP4Null() Then
			Return oMedia.FileSizeMP4
		ElseIf Not oMedia.IsFileSizeNull() Then
			Return oMedia.FileSize
		Else
			Return Nothing
		End If
	End Function

	<Runtime.CompilerServices.Extension()>
	Public Function MediaURLAny(ByVal oMedia As MediaRow) As String
		If Not oMedia.IsMediaURLMP4Null() Then
			Return oMedia.MediaURLMP4
		ElseIf Not oMedia.IsMediaURLNull() Then
			Return oMedia.MediaURL
		Else
			Return Nothing
		End If
	End Function

	<Runtime.CompilerServices.Extension()>
	Public Function MediaURLForViewing(ByVal oMedia As MediaRow, ByVal fCanViewWMV As Boolean) As String
		' Order of choice: with no format recorded, MediaURLAny is used. An "ismv" format returns
		' the MP4 URL. A caller that can play WMV gets the base URL for a wmv file that has a
		' TranscodeID and a base URL. Everything else falls back to MediaURLAny, which tries MP4
		' first.
		If oMedia.IsFileFormatNull() Then Return oMedia.MediaURLAny()
		If oMedia.FileFormat.ToLower() = "ismv" Then
			Return oMedia.MediaURLMP4
		End If
		If fCanViewWMV Then
			If oMedia.FileFormat.ToLower() = "wmv" AndAlso Not oMedia.IsTranscodeIDNull() AndAlso Not oMedia.IsMediaURLNull() Then
				Return oMedia.MediaURL
			End If
		End If
		Return oMedia.MediaURLAny()
	End Function
	<Runtime.CompilerServices.Extension()>
	Public Function GetOnDemandFileFormat(oMedia As MediaRow) As String
		If oMedia.IsFileFormatNull Then Return String.Empty
		' Reports mp4 for an ismv file whose status is at least 100; otherwise the stored format
		' is returned unchanged.
		If CInt(oMedia.MediaStatusID) >= 100 AndAlso EqualsIgnoreCase(oMedia.FileFormat, "ismv") Then 'The case for native IIS smooth streaming
			Return "mp4"
		Else
			Return oMedia.FileFormat
		End If
	End Function
End Module
