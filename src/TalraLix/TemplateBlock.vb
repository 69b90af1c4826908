' Holds one named block cut from a template document, with its body node and a kind taken from its
' tag name. Blocks can be found by name so their body can be inserted into another document node.
Imports Aspose.Words
Imports Aspose.Words.Markup

Public Class TemplateBlock

  Private mAttributes As Dictionary(Of String, String)
  Private mName As String
  Private mBody As Node
  Private mType As TemplateBlockType

  Public ReadOnly Property BlockType As TemplateBlockType
    Get
      Return mType
    End Get
  End Property

  Public ReadOnly Property Name As String
    Get
      Return mName
    End Get
  End Property

  Public ReadOnly Property Node As Node
    Get
      Return mBody
    End Get
  End Property

  Public Sub New(tagName As String, name As String, body As Node, attributes As Dictionary(Of String, String))
    mBody = body
    mName = name
    mAttributes = attributes
    ' Tag names match regardless of case. Any other tag leaves the type at its default, Variable.
    Select Case tagName.ToLower
      Case "templates" : mType = TemplateBlockType.Master
      Case "list" : mType = TemplateBlockType.List
      Case "var" : mType = TemplateBlockType.Variable
      Case "template" : mType = TemplateBlockType.InnerTemplate
    End Select
  End Sub

  Public Function InsertInto(node As Node) As IEnumerable(Of Node)
    Return AsposeHelper.InsertNode(mBody, node)
  End Function

End Class

Public Module TemplateBlockUtil
  <System.Runtime.CompilerServices.Extension()>
  Public Function GetBest(blocks As IEnumerable(Of TemplateBlock), name As String)
    ' Returns Nothing when no block has the name; with duplicates, the first in sequence wins.
    Return blocks.FirstOrDefault(Function(b) b.Name = name)
  End Function

End Module
