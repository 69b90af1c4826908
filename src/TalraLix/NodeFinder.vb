Option Strict On

Imports System.Text.RegularExpressions
Imports Aspose.Words
Imports Aspose.Words.Tables

''' <summary>
''' Uses Aspose's replace pass as a search. The callback records the first match and stops, so the
''' document text is never changed.
''' </summary>
Public Class NodeFinder

  Implements IReplacingCallback

  ''' <summary>
  ''' Search for node contain a marker and returns node in which the search started
  ''' </summary>
  ''' <param name="oStartNode">Node to start search from</param>
  ''' <param name="sText">Text to be used with the search</param>
  ''' <param name="fIsRegex">Is the passed text a regular expression</param>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Public Shared Function FindNode(ByVal oStartNode As Aspose.Words.Node, ByVal sText As String, ByVal fIsRegex As Boolean) As ReplacingArgs
    Dim oResults As ReplacingArgs

    ' One shared instance holds the last result, so calls must not overlap.
    If moInstance Is Nothing Then
      moInstance = New NodeFinder
    End If

    If fIsRegex Then
      oResults = moInstance.FindNodeInner(oStartNode, New Regex(sText))
    Else
      oResults = moInstance.FindNodeInner(oStartNode, sText)
    End If
    Return oResults
  End Function

  Private Function FindNodeInner(ByVal oStartNode As Aspose.Words.Node, ByVal oRegex As Regex) As ReplacingArgs
    ' Reset so that a search with no match returns Nothing instead of the previous result.
    moFindResults = Nothing
    oStartNode.Range.Replace(oRegex, Me, True)
    Return moFindResults
  End Function

  ''' <summary>
  ''' Search for node contain a marker and returns node in which the search started
  ''' </summary>
  ''' <param name="oStartNode">Node to start search from</param>
  ''' <param name="sText">Text to be used with the search</param>
  ''' <returns></returns>
  ''' <remarks></remarks>
  Private Function FindNodeInner(ByVal oStartNode As Aspose.Words.Node, ByVal sText As String) As ReplacingArgs
    Dim oRegex As Regex

    moFindResults = Nothing
    ' The text is escaped so it matches literally. For example, "(a)" is not treated as a group.
    oRegex = New Regex(Regex.Escape(sText))
    oStartNode.Range.Replace(oRegex, Me, True)
    Return moFindResults
  End Function

  Public Function Replacing(args As ReplacingArgs) As ReplaceAction Implements IReplacingCallback.Replacing
    moFindResults = args
    ' Stop ends the pass at the first match, and nothing is replaced.
    Return ReplaceAction.Stop
  End Function

#Region " Private Class Variables "
  Private Shared moInstance As NodeFinder
  Private moFindResults As ReplacingArgs
#End Region

End Class
