' Base for Aspose replacement callbacks; it holds a Generator for subclasses and shares one
' brace-delimited merge-field regex.
Imports Aspose.Words
Imports MinuteTraqMisc.Enums
Imports M2Common
Imports System.Text
Imports MinuteTraqMisc
Imports System.Text.RegularExpressions

Public MustInherit Class MergeHelperBase
    Implements IReplacingCallback

    Protected Shared MergeFieldRegEx As New Regex("{[^}]+}", System.Text.RegularExpressions.RegexOptions.IgnoreCase)

    Private ReadOnly mGenerator As Generator

    Protected Sub New()
    End Sub

    Public Sub New(ByVal Generator As Generator)
        mGenerator = Generator
    End Sub

    Protected ReadOnly Property Generator As Generator
        Get
            Return mGenerator
        End Get
    End Property

    Public Overridable Function Replacing(Args As ReplacingArgs) As ReplaceAction Implements IReplacingCallback.Replacing
        ' An empty replacement whose matched run has no parent is skipped rather than applied.
        If M2Common.Util.Empty(Args.Replacement) AndAlso Args.MatchNode.ParentNode Is Nothing Then Return ReplaceAction.Skip

        ' If removing the match would leave the parent's text blank, the whole parent node is
        ' emptied and removed instead, and the pass stops.
        If M2Common.Util.Empty(Args.Replacement) AndAlso M2Common.Util.Empty(Args.MatchNode.ParentNode.Range.Text.Replace(Args.Match.Value, "").Trim) Then
            Dim paraGraph As CompositeNode = Args.MatchNode.ParentNode
            If paraGraph IsNot Nothing Then
                paraGraph.RemoveAllChildren()
                paraGraph.Remove()
                Return ReplaceAction.Stop
            End If
        End If

        ' Any other match is replaced with Args.Replacement.
        Return ReplaceAction.Replace
    End Function

End Class
