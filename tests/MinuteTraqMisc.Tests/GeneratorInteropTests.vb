' Tests that GetPath, given a DataFileLookup, calls the IGeneratorInterop method that fits the
' lookup's data file type. ProgramPaths answers the template and three resolution path methods
' with a distinct prefix followed by the ID, so each result shows which method was called. Its
' other path and data members throw NotSupportedException. PathOf always asks with ID 8, so every
' expected path ends in 8.
Imports NUnit.Framework
Imports MinuteTraqMisc.Enums
Imports MinuteTraqMisc.LookupModels

''' <summary>
''' The document generator asks the program where each kind of data file lies.
''' </summary>
<TestFixture>
Public Class GeneratorInteropTests

    Private Class ProgramPaths
        Implements IGeneratorInterop

        ''' <summary>
        ''' Distinct prefixes make a wrong mapping, such as comments read from the body path, fail
        ''' with a visible path.
        ''' </summary>
        Public Function GetTemplatePath(iTemplateID As Long) As String Implements IGeneratorInterop.GetTemplatePath
            Return "templates/" & iTemplateID
        End Function
        Public Function GetResolutionPath(iResolutionID As Long) As String Implements IGeneratorInterop.GetResolutionPath
            Return "body/" & iResolutionID
        End Function
        Public Function GetResolutionCommentsPath(iResolutionID As Long) As String Implements IGeneratorInterop.GetResolutionCommentsPath
            Return "comments/" & iResolutionID
        End Function
        Public Function GetResolutionDiscussionPath(iResolutionID As Long) As String Implements IGeneratorInterop.GetResolutionDiscussionPath
            Return "discussion/" & iResolutionID
        End Function

        Public Sub RegisterGenerator(oGenerator As IGenerator) Implements IGeneratorInterop.RegisterGenerator
        End Sub
        ''' <summary>
        ''' Any call that reaches one of these members throws NotSupportedException, so a mapping
        ''' routed to them fails the test.
        ''' </summary>
        Public Function CreateTempFile(sFormat As String, sPrefix As String) As String Implements IGeneratorInterop.CreateTempFile
            Throw New NotSupportedException
        End Function
        Public Function GetContentFilePath(iContentFileID As Integer, sFormat As String) As String Implements IGeneratorInterop.GetContentFilePath
            Throw New NotSupportedException
        End Function
        Public Function GetLegalNoticePath(iLegalNoticeID As Integer) As String Implements IGeneratorInterop.GetLegalNoticePath
            Throw New NotSupportedException
        End Function
        Public Function GetTemplateSetItemPath(TemplateType As Integer, Optional iLegiFileType As Integer = 0) As String Implements IGeneratorInterop.GetTemplateSetItemPath
            Throw New NotSupportedException
        End Function
        Public Function GetMinutesItemCachedFilePath(ID As Long, Optional FileFormat As String = Nothing) As String Implements IGeneratorInterop.GetMinutesItemCachedFilePath
            Throw New NotSupportedException
        End Function
        Public Function GetPacketHeaderPath(TemplateSetDocType As Integer, id As Long) As String Implements IGeneratorInterop.GetPacketHeaderPath
            Throw New NotSupportedException
        End Function
        Public Function GetSnapshotPath(iSnapshotID As Long, dtSnapshots As DataTable) As String Implements IGeneratorInterop.GetSnapshotPath
            Throw New NotSupportedException
        End Function
        Public Function GetDataFilePath(DataFileType As Integer, id As Long, FileFormat As String) As String Implements IGeneratorInterop.GetDataFilePath
            Throw New NotSupportedException
        End Function
        Public Function GetTempWorkFilePath(sFilename As String) As String Implements IGeneratorInterop.GetTempWorkFilePath
            Throw New NotSupportedException
        End Function
        Public Function ResolutionGet(iResolutionID As Integer) As M2Common.DB Implements IGeneratorInterop.ResolutionGet
            Throw New NotSupportedException
        End Function
        Public Function TemplateGet(iTemplateID As Integer, TemplateType As String) As M2Common.DB Implements IGeneratorInterop.TemplateGet
            Throw New NotSupportedException
        End Function
        Public Sub ProgressBegin(sMessage As String) Implements IGeneratorInterop.ProgressBegin
        End Sub
        Public Sub ProgressUpdate(iPercentage As Integer) Implements IGeneratorInterop.ProgressUpdate
        End Sub
        Public Sub ProgressEnd() Implements IGeneratorInterop.ProgressEnd
        End Sub
        Public Sub OpenDocument(path As String) Implements IGeneratorInterop.OpenDocument
        End Sub
        Public Function GetNewAPIData() As NewApiModelsForOldGenerator Implements IGeneratorInterop.GetNewAPIData
            ' Returns a new empty model rather than Nothing.
            Return New NewApiModelsForOldGenerator
        End Function
    End Class

    Private Shared Function PathOf(type As DataFileType) As String
        ' GetPath is an extension called on the interop object, and it gets the lookup's ID and
        ' type.
        Return New ProgramPaths().GetPath(New DataFileLookup With {.ID = 8, .DataFileType = type})
    End Function

    <Test>
    Public Sub EachResolutionFileIsFoundAtItsOwnPath()
        ' ResolutionBody maps to GetResolutionPath and Template maps to GetTemplatePath;
        ' discussion and comments map to the methods named after them.
        Assert.AreEqual("body/8", PathOf(DataFileType.ResolutionBody))
        Assert.AreEqual("discussion/8", PathOf(DataFileType.ResolutionDiscussion))
        Assert.AreEqual("comments/8", PathOf(DataFileType.ResolutionComments))
        Assert.AreEqual("templates/8", PathOf(DataFileType.Template))
    End Sub

    <Test>
    Public Sub OtherFileTypesHaveNoGeneratorPath()
        ' Assert.Throws needs exactly Exception, so the failure must come from GetPath's own
        ' choice of type, not from a NotSupportedException thrown by ProgramPaths.
        Assert.Throws(Of Exception)(Sub() PathOf(DataFileType.Agenda))
    End Sub
End Class
