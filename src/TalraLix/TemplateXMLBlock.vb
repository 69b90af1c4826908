' Describes a tag-like block found in an Aspose.Words document: its tag name, attributes, parent
' node and the node where it was found. GetPreviewText shows the block as an empty pseudo-XML
' element. GetInsertionNode climbs from OriginNode to the enclosing paragraph or cell and returns
' a node before it where content can go.
Imports System.Text
Imports Aspose.Words

Friend Class TemplateXMLBlock
    Public ParentNode As Aspose.Words.Node
    Public TagName As String
    Public Attributes As New Dictionary(Of String, String)
    Public OriginNode As Aspose.Words.Node 'Used to find insertion point.

    Public Function GetPreviewText() As String
        Dim oBuffer As New StringBuilder
        With oBuffer.Append("<").Append(TagName)
            For Each oPair As KeyValuePair(Of String, String) In Attributes
                ' Values are neither quoted nor escaped, so key id with value 7 gives <Tag
                ' id=7></Tag>.
                .AppendFormat(" {0}={1}", oPair.Key, oPair.Value)
            Next
        End With
        oBuffer.Append("></").Append(TagName).Append(">")
        Return oBuffer.ToString
    End Function

    Public Function GetAttribute(sKey As String) As String
        Dim sResult As String = ""
        ' A missing key yields an empty string, never Nothing.
        If Attributes.TryGetValue(sKey, sResult) Then
            Return sResult
        End If
        Return String.Empty
    End Function

    Public Sub SetAttribute(sKey As String, sValue As String)
        Attributes(sKey) = sValue
    End Sub

    Public Function Duplicate() As TemplateXMLBlock
        ' The parent node is deep-cloned, but the Attributes dictionary is the same instance, so
        ' SetAttribute on either block shows in both. OriginNode is not copied.
        Return New TemplateXMLBlock With {.ParentNode = ParentNode.Clone(True), .TagName = TagName, .Attributes = Attributes}
    End Function

    Public Function GetInsertionNode() As Aspose.Words.Node
        Dim oSearchNode As Aspose.Words.Node = OriginNode
        ' The search climbs until it reaches a paragraph or a table cell.
        While oSearchNode IsNot Nothing AndAlso (oSearchNode.NodeType <> NodeType.Paragraph AndAlso oSearchNode.NodeType <> NodeType.Cell)
            oSearchNode = oSearchNode.ParentNode
        End While

        Dim oSearchParent As Aspose.Words.Node = oSearchNode
        Dim oPrevSibling As Aspose.Words.Node = oSearchParent.PreviousSibling

        ' An existing paragraph or table just before the block is reused as the insertion point.
        If oPrevSibling IsNot Nothing AndAlso (oPrevSibling.NodeType = NodeType.Paragraph Or oPrevSibling.NodeType = NodeType.Table) Then
            Return oPrevSibling
        End If

        ' Otherwise a new empty paragraph is inserted before the block's paragraph or cell, and
        ' that paragraph is returned.
        Return oSearchParent.ParentNode.InsertBefore(New Paragraph(OriginNode.Document), oSearchParent)
    End Function
End Class
