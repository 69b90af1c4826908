' Renders a review's recommendations as tab-separated text for a list merge field. Each
' recommendation step gets one numbered line with its department. That line carries either the
' department's vote tally and final recommendation or, when the step has no recommendation, is
' followed by one line per position with its own tally. Votes are gathered across all review steps
' and grouped by department ID, then by position ID.
Imports System.Collections.ObjectModel
Imports System.Text
Imports MinuteTraqMisc
Imports Aspose.Words
Imports ElteVia.Models.PresentationModels.ApplicationModels.VoteModels


Public Module ReviewModelMergeFields
  <System.Runtime.CompilerServices.Extension()>
  Public Function ResolveListMergeField(reviewModel As ReviewModel, generator As Generator, node As Node, modifiers As String()) As MergeFieldReplacement
    Dim departmentVotes As New Collection(Of DepartmentVoteModel)
    For Each StepReview In reviewModel.StepsReview
      For Each DepartmentReview In StepReview.Departments
        departmentVotes.Add(DepartmentReview)
      Next
    Next

    ' Grouping spans every step, so a department that appears in several steps has all its votes
    ' counted together.
    Dim alldeptsgrouped = departmentVotes.GroupBy(Function(X) X.Department.ID).ToList
    Dim s As New StringBuilder
    For i As Int32 = 0 To reviewModel.StepsRecommendation.Count - 1
      Dim StepFinalRec = reviewModel.StepsRecommendation(i)
      Dim deptVotes = alldeptsgrouped.FirstOrDefault(Function(X) X.Key = StepFinalRec.Department.ID)

      ' Numbering is 1-based: the first step gives "1", a tab, then the department name.
      s.Append(String.Format("{0}" + vbTab + "{1}", (i + 1).ToString, StepFinalRec.Department.Name))

      If StepFinalRec.Recommendation.HasValue Then

        ' Votes with no value are dropped, so votes True, False and empty give For 1 and Against
        ' 1. A department with no votes at all gives 0 and 0.
        Dim thisDeptVotes = If(deptVotes Is Nothing, Nothing, deptVotes.Where(Function(X) X.Vote.HasValue).ToList)
        Dim yays = If(deptVotes Is Nothing, 0, thisDeptVotes.Where(Function(X) X.Vote.Value).Count)
        Dim nays = If(deptVotes Is Nothing, 0, thisDeptVotes.Where(Function(X) Not X.Vote.Value).Count)
        s.AppendLine(String.Format(vbTab + "For: {0} Aqainst: {1}" + vbTab + "Final Recommendation: {2}", yays, nays, StepFinalRec.Recommendation.Value.ToString))
      Else
        ' Without a step recommendation, the department line ends here and each position follows
        ' on its own tab-indented line.
        s.AppendLine()
        Dim stepVotesByPosition = New Collection(Of PositionVoteModel)
        If Not deptVotes Is Nothing Then
          For Each department In deptVotes
            For Each position In department.Positions
              stepVotesByPosition.Add(position)
            Next
          Next
        End If
        Dim positionGroups = stepVotesByPosition.GroupBy(Function(X) X.Position.ID)

        For Each Position In StepFinalRec.Positions
          Dim thispositionVotesForThisStep = positionGroups.FirstOrDefault(Function(X) X.Key = Position.Position.ID)
          s.Append(vbTab + Position.Position.Name + " ")
          If Position.Recommendation.HasValue Then
            ' The tally works as for departments, over this position's votes from all of the
            ' department's entries. A position with no recommendation gets only its name.
            Dim thispositionVotes = If(thispositionVotesForThisStep Is Nothing, Nothing, thispositionVotesForThisStep.Where(Function(X) X.Vote.HasValue).ToList)

            Dim yays = If(thispositionVotesForThisStep Is Nothing, 0, thispositionVotes.Where(Function(X) X.Vote.Value).Count)
            Dim nays = If(thispositionVotesForThisStep Is Nothing, 0, thispositionVotes.Where(Function(X) Not X.Vote.Value).Count)
            s.AppendLine(String.Format(vbTab + "For: {0} Aqainst: {1}" + vbTab + "Final Recommendation: {2}", yays, nays, Position.Recommendation.Value.ToString))
          Else
            s.AppendLine()
          End If


        Next

      End If

    Next

    Return New MergeFieldReplacement(s.ToString, modifiers)
  End Function
End Module
