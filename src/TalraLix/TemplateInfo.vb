''' <summary>
''' Plain data holders describing a template: its name with a derived forward-slash path, a
''' watermark flag, hidden and partial-generation flags, a list of tags and a list of name/value
''' properties. Tag names are stored upper-cased. The "BoldOptions" property packs two values into
''' one string as "first|second", and TemplateProperty reads or rebuilds those parts. Each CloneMe
''' returns a new object, and TemplateInfo.CloneMe fills new lists with per-element clones.
''' </summary>
Public Class TemplateInfo

  Private msTemplateName As String
  Private msTemplatePath As String
  Private mfAddWatermark As Boolean
  Private moTags As List(Of TemplateTag)
  Private moProperties As List(Of TemplateProperty)
  Private mfIsHidden As Boolean
  Private mfPartialGeneration As Boolean

  Public Property TemplateName() As String
    Set(ByVal Value As String)
      msTemplateName = Value
      ' The path is derived only here, so "a\b.docx" gives "a/b.docx". Assigning Nothing throws on
      ' Replace.
      msTemplatePath = msTemplateName.Replace("\", "/")
    End Set
    Get
      Return msTemplateName
    End Get
  End Property

  Public ReadOnly Property TemplatePath() As String
    Get
      Return msTemplatePath
    End Get
  End Property

  Public Property AddWatermark() As Boolean
    Set(ByVal Value As Boolean)
      mfAddWatermark = Value
    End Set
    Get
      Return mfAddWatermark
    End Get
  End Property

  Public Property Tags() As List(Of TemplateTag)
    Set(ByVal Value As List(Of TemplateTag))
      moTags = Value
    End Set
    Get
      Return moTags
    End Get
  End Property

  Public Property Properties() As List(Of TemplateProperty)
    Set(ByVal Value As List(Of TemplateProperty))
      moProperties = Value
    End Set
    Get
      Return moProperties
    End Get
  End Property

  Public Property IsHidden As Boolean
    Set(value As Boolean)
      mfIsHidden = value
    End Set
    Get
      Return mfIsHidden
    End Get
  End Property

  Public Property PartialGeneration As Boolean
    Set(value As Boolean)
      mfPartialGeneration = value
    End Set
    Get
      Return mfPartialGeneration
    End Get
  End Property

  ''' <summary>
  ''' A tags or properties list that is Nothing stays Nothing in the copy. Otherwise the copy gets a
  ''' new list of cloned elements, so editing the copy's lists or their items leaves this object
  ''' unchanged. IsHidden and PartialGeneration are not copied here.
  ''' </summary>
  Public ReadOnly Property CloneMe() As TemplateInfo
    Get
      Dim oInfo As New TemplateInfo
      oInfo.TemplateName = TemplateName
      If moTags IsNot Nothing Then
        oInfo.Tags = New List(Of TemplateTag)
        For Each oTag As TemplateTag In moTags
          oInfo.Tags.Add(oTag.CloneMe)
        Next
      End If
      oInfo.AddWatermark = AddWatermark
      If moProperties IsNot Nothing Then
        oInfo.Properties = New List(Of TemplateProperty)
        For Each oProperty As TemplateProperty In moProperties
          oInfo.Properties.Add(oProperty.CloneMe)
        Next
      End If
      Return oInfo
    End Get
  End Property
End Class

Public Class TemplateTag

  Private msTagName As String

  Public Property TagName() As String
    Set(ByVal Value As String)
      ' Upper-casing on set makes tag names compare without regard to case. A Nothing value
      ' throws.
      msTagName = Value.ToUpper
    End Set
    Get
      Return msTagName
    End Get
  End Property

  Public ReadOnly Property CloneMe() As TemplateTag
    Get
      Dim oTag As New TemplateTag
      oTag.TagName = msTagName
      Return oTag
    End Get
  End Property
End Class

Public Class TemplateProperty

  Private msName As String
  Private msValue As String

  ''' <summary>
  ''' For "BoldOptions" with value "True|False" and sNewVal "True", the result is "True|True". If
  ''' the stored value does not split into exactly two parts, the first part becomes the literal
  ''' "Leg". For any other name the new value is sNewVal alone. The name is copied in every case.
  ''' </summary>
  Public Function GetNewBold(sNewVal As String) As TemplateProperty
    Dim oReturn As New TemplateProperty
    oReturn.Value = sNewVal
    Select Case msName
      Case "BoldOptions"
        Dim oSplit As String() = msValue.Split("|")
        If oSplit.Length = 2 Then
          oReturn.Value = oSplit(0) & "|" & sNewVal
        Else
          oReturn.Value = "Leg|" & sNewVal
        End If
    End Select
    oReturn.Name = msName
    Return oReturn
  End Function

  ''' <summary>
  ''' Returns the part after the bar of a two-part "BoldOptions" value, and "False" for other names
  ''' or other shapes. A Nothing value under that name throws on Split.
  ''' </summary>
  Public ReadOnly Property GetBoldHL() As String
    Get
      Select Case msName
        Case "BoldOptions"
          Dim oSplit As String() = msValue.Split("|")
          If oSplit.Length = 2 Then Return oSplit(1)
      End Select
      Return "False"
    End Get
  End Property

  ''' <summary>
  ''' Same rules as GetBoldHL but returns the part before the bar.
  ''' </summary>
  Public ReadOnly Property GetBoldLeg() As String
    Get
      Select Case msName
        Case "BoldOptions"
          Dim oSplit As String() = msValue.Split("|")
          If oSplit.Length = 2 Then Return oSplit(0)
      End Select
      Return "False"
    End Get
  End Property

  Public Property Name() As String
    Set(ByVal Value As String)
      msName = Value
    End Set
    Get
      Return msName
    End Get
  End Property

  Public Property Value() As String
    Set(ByVal Value As String)
      msValue = Value
    End Set
    Get
      Return msValue
    End Get
  End Property

  Public ReadOnly Property CloneMe() As TemplateProperty
    Get
      Dim oProperty As New TemplateProperty
      oProperty.Name = msName
      oProperty.Value = msValue
      Return oProperty
    End Get
  End Property
End Class
