Imports System.Runtime.InteropServices
Imports HeaderInterfaces
Imports System.Text

''' <summary>
''' Functions regarding Windows Media headers are shared here
''' </summary>
Public Class HeaderFunctions

	''' <summary>
	''' contains AttributeKeyValue objects
	''' </summary>
	Private m_AttributeDump As ArrayList

	''' <summary>
	''' List of Key/Value pairs extracted from the Windows Media header
	''' </summary>
	Public ReadOnly Property AttributeDump() As ArrayList
		Get
			' Created on first read so the property never returns Nothing. ReadAttributes
			' replaces the list on every call, so a reference taken earlier keeps the old
			' entries.
			If m_AttributeDump Is Nothing Then
				m_AttributeDump = New ArrayList
			End If
			Return m_AttributeDump
		End Get
	End Property

	''' <summary>
	''' Create the WMA meta data editor for reading and writing metadata
	''' </summary>
	Shared Function CreateEditor() As IWMMetadataEditor
		Dim Editor As IWMMetadataEditor = Nothing
		' WMCreateEditor returns an HRESULT, and a failure code becomes an exception here.
		Marshal.ThrowExceptionForHR(CInt(WMCreateEditor(Editor)))
		Return Editor
	End Function

	''' <summary>
	''' Read the header of the asf or wma file and get a list of the attributes.
	''' This only reads the value as a string type, meaning that binary data
	''' will be obfuscated.
	''' </summary>
	''' <param name="FilePath">The file to read the attributes from.</param>
	''' <param name="StreamNum">
	''' The stream index of the attributes to be extracted. Default is 0.
	''' </param>
	''' <returns>True for success.</returns>
	Public Function ReadAttributes(ByVal FilePath As String, Optional ByVal StreamNum As Integer = 0) As Boolean
		Dim Editor As IWMMetadataEditor = Nothing
		Dim HeaderInfo As IWMHeaderInfo3
		m_AttributeDump = New ArrayList
		Dim AttributeCount As UShort
		Dim AttributeName As String
		Dim AttributeNameLen As UShort
		Dim AttributeValue As String
		Dim barray() As Byte
		Dim AttributeType As WMT_ATTR_DATATYPE
		Dim NameBuf As String
		Dim AttributeBuffer As Byte()
		Dim AttributeBufferLen As UShort
		Dim i As Integer

		Try
			Editor = CreateEditor()
			Editor.Open(FilePath)
			HeaderInfo = CType(Editor, IWMHeaderInfo3)

			'// Get the number of attributes
			'	// set stream number to zero to get the 
			'	// attributes for the metadata library
			HeaderInfo.GetAttributeCount(CType(StreamNum, UShort), AttributeCount)

			'// iterate thru the attributes and display the value and type
			For i = 0 To CType(AttributeCount, Short) - 1
				NameBuf = Nothing
				AttributeBuffer = Nothing
				' This first pass, with empty buffers, only asks for sizes: the name length in
				' characters, which includes the terminating null, and the value size in
				' bytes.
				HeaderInfo.GetAttributeByIndex(CType(i, UShort), _
				  CType(StreamNum, UShort), _
				  NameBuf, _
				  AttributeNameLen, _
				  AttributeType, _
				  AttributeBuffer, _
				  AttributeBufferLen)

				' VB array bounds are upper indexes, so the bound is one less than the
				' reported size. A 10-byte value gets a 10-byte array.
				barray = New Byte(AttributeBufferLen - 1) {}
				AttributeBuffer = barray

				' The placeholder characters only size the buffer for the second call, which
				' overwrites them with the name.
				NameBuf = New String("0"c, CType(AttributeNameLen, Integer))
				HeaderInfo.GetAttributeByIndex(CType(i, UShort), _
				  CType(StreamNum, UShort), _
				  NameBuf, _
				  CType(AttributeNameLen, UShort), _
				  AttributeType, _
				  AttributeBuffer, _
				  CType(AttributeBufferLen, UShort))

				AttributeValue = ""

				Select Case AttributeType
					Case WMT_ATTR_DATATYPE.WMT_TYPE_STRING
						AttributeValue = ByteArrayToString(AttributeBuffer)
					Case WMT_ATTR_DATATYPE.WMT_TYPE_BOOL
						If BitConverter.ToBoolean(AttributeBuffer, 0) Then
							AttributeValue = "True"
						Else
							AttributeValue = "False"
						End If
					Case WMT_ATTR_DATATYPE.WMT_TYPE_DWORD
						Dim tmpDword As UInt32
						tmpDword = BitConverter.ToUInt32(AttributeBuffer, 0)
						AttributeValue = tmpDword.ToString
					Case WMT_ATTR_DATATYPE.WMT_TYPE_QWORD
						Dim tmpQWord As UInt64
						tmpQWord = BitConverter.ToUInt64(AttributeBuffer, 0)
						AttributeValue = tmpQWord.ToString
					Case WMT_ATTR_DATATYPE.WMT_TYPE_BINARY
						' Gives hex pairs joined by hyphens. For example, bytes 1, 171 and 255
						' give "01-AB-FF".
						AttributeValue = "BINARY: " & BitConverter.ToString(AttributeBuffer, 0)
					Case Else
						AttributeValue = "unsupported type"
				End Select

				'// NOTE: The string is NULL terminated,
				'//  don't use AttributeName without taking 
				'	// into account the NULL 
				'//  character at the end.
				AttributeName = NameBuf.Substring(0, NameBuf.Length - 1)

				m_AttributeDump.Add(New AttributeKeyValue(AttributeName, AttributeValue))
			Next
			' The editor is closed before IsMBRFile reopens the file with its own editor.
			' Clearing the reference keeps Finally from closing it a second time.
			Editor.Close()
			Editor = Nothing
			'If we are processing the base stream then add the MBR value to the list
			If StreamNum = 0 Then
				' Only the base stream gets this entry. It is added after all header
				' attributes, so it is the last item.
				If IsMBRFile(FilePath) Then
					m_AttributeDump.Add(New AttributeKeyValue("IsMBR", "True"))
				Else
					m_AttributeDump.Add(New AttributeKeyValue("IsMBR", "False"))
				End If
			End If
			Return True
		Catch ce As COMException
			Throw ce
		Catch ex As Exception
			Throw ex
		Finally
			' Releases the file when an exception is thrown before the editor is closed above.
			If (Not Editor Is Nothing) Then Editor.Close()
		End Try

	End Function

	''' <summary>
	''' Adds the specified scripts to existing content.
	''' </summary>
	''' <param name="Path">The file to add the scripts to.</param>
	''' <param name="WMScripts">An array of WMScripts to be added.</param>
	''' <returns>Boolean indicating success.</returns>
	''' <remarks>See MSDN for WM_SCRIPT_TYPE for some example script types.</remarks>
	Public Function AddScripts(ByVal Path As String, _
	  ByVal WMScripts() As WMScript) As Boolean
		Dim Editor As IWMMetadataEditor = Nothing
		Dim HeaderInfo As IWMHeaderInfo3
		Dim Script As WMScript

		' False is returned only here, before any file is opened. Later failures throw.
		If WMScripts Is Nothing OrElse WMScripts.Length = 0 Then Return False

		Try
			Editor = CreateEditor()
			Editor.Open(Path)
			HeaderInfo = CType(Editor, IWMHeaderInfo3)

			For Each Script In WMScripts
				HeaderInfo.AddScript(Script.Type, Script.Text, CType(Script.Time, ULong))
			Next

			' Close alone discards edits, so this Flush is what writes the scripts into the
			' file.
			Editor.Flush()
			Return True
		Catch ex As Exception
			Throw ex
		Finally
			If (Not Editor Is Nothing) Then Editor.Close()
		End Try
	End Function

	''' <summary>
	''' Convert a byte array into a string type
	''' </summary>
	Private Function ByteArrayToString( _
	  ByRef barray() As Byte) _
	  As String
		Dim encoding As New UnicodeEncoding
		' Header strings are UTF-16, so UnicodeEncoding decodes them.
		' The value ends with a two-byte null, which is left out of the decoded count; an empty
		' value gives an empty string.
		Return encoding.GetString(barray, 0, Math.Max(0, UBound(barray) - 1))
	End Function

	''' <summary>
	''' Determines if the media is a multiple bit rate (MBR) file
	''' </summary>
	''' <param name="FilePath">The file to check.</param>
	''' <returns>True if the file has MBR attributes.</returns>
	Public Shared Function IsMBRFile( _
	  ByVal FilePath As String) _
	  As Boolean
		' The file is opened outside the Try, so a file that cannot be opened throws instead
		' of returning False.
		Dim Editor As IWMMetadataEditor = CreateEditor()
		Dim HeaderInfo As IWMHeaderInfo3

		Editor.Open(FilePath)
		HeaderInfo = CType(Editor, IWMHeaderInfo3)

		Dim AttributeCount As UShort

		'// set stream number to zero to 
		'	// get attributes in the metadata library
		'// set it to 3 to get MBR attributes
		Try
			' Interop maps an invalid-argument result to ArgumentException, and only that
			' result gives False. Other errors propagate. The count itself is never used;
			' whether the call succeeds is the answer.
			HeaderInfo.GetAttributeCount(CType(3, UShort), AttributeCount)
			Return True
		Catch ex As ArgumentException
			Return False
		Finally
			If (Not HeaderInfo Is Nothing) Then HeaderInfo = Nothing
			If (Not Editor Is Nothing) Then Editor.Close()
		End Try
	End Function

End Class
