Imports M2Common
Imports M2Common.Util


Namespace PresentationModels.ErrorModels


    ''' <summary>
    ''' Wraps a caught exception as its InnerException and, on construction, picks a user-facing
    ''' title, message and severity from the best-scoring ErrorTranslation row. LocationThrown and
    ''' ExceptionMessage read InnerException, so ex must not be Nothing.
    ''' </summary>
    Public Class FriendlyExceptionInternal
        Inherits Exception

        Private moLocationHandled As StackFrame
        Private moLocationThrown As StackFrame
        Private msExceptionMessage As String
        Private msFriendlyMessage As String
        Private msFriendlyTitle As String
        Private mfQuiet As Boolean
        Private miSeverity As MTErrorLevel
        Private miErrorTranslationID As Integer
        Private mfTranslated As Boolean
        Private msStackTraceEx As String
        'now, is this exception logged?  It's an easily forgotten step, and we need it widely done
        'so, add this here.
        Public Logged As Boolean = False

        ''' <summary>
        ''' Create a friendly exception containing user-friendlly message, icon, title and identify specific code location that was handled and the location where the exception originated
        ''' </summary>
        ''' <param name="iMsgBoxStyle">If supplied, this message style overrides any setting supplied in the ErrorTranslation datatable. Never supply this for any calls beyond the original user-level event handler</param>
        ''' <param name="sDefaultTitle">The Default Title for the friendly exception in case a translation is not found in the errortranslation table</param>
        ''' <remarks>Expect the msgboxstyle to be vbCritical or exclamation. Informational is not an option here as FriendlyException is for outputting an Exception dialog</remarks>
        Public Sub New(ByVal oTranslationTable As DB_1_0.ErrorTranslationDataTable, ByVal ex As Exception, Optional ByVal iMsgBoxStyle As MsgBoxStyle = -1, Optional ByVal sDefaultTitle As String = "", Optional ByVal fQuiet As Boolean = False)
            ' Base message is the raw one; Message below swaps in the friendly text once a
            ' translation supplies it.
            MyBase.New(ex.Message, ex)

            msFriendlyTitle = sDefaultTitle
            mfQuiet = fQuiet

            Try
                Dim trace As StackTrace = New StackTrace
                ' Starts at 1 to skip this constructor's own frame. If no frame passes
                ' IsValidMethod, the last frame examined stays as the handled location rather than
                ' Nothing.
                For i As Integer = 1 To trace.FrameCount - 1 'skip first, which is self
                    'get first non-self entry
                    moLocationHandled = trace.GetFrame(i)
                    Dim method = trace.GetFrame(i).GetMethod
                    'ignore class names 'ErrorXXXXX...' and other invalid methods
                    If IsValidMethod(method) Then
                        Exit For
                    End If
                Next
            Catch
                moLocationHandled = Nothing
            End Try

            Try
                Dim et As StackTrace = New StackTrace()
                ' Passing True captures file and line info, so LocationThrown can include ":line".
                ' Frame 0 is the innermost, nearest the throw point.
                et = New StackTrace(ex, True)
                For i As Integer = 0 To et.FrameCount - 1
                    moLocationThrown = et.GetFrame(i)
                    Dim method = et.GetFrame(i).GetMethod
                    If IsValidMethod(method) Then
                        Exit For
                    End If
                Next
            Catch
                moLocationThrown = Nothing
            End Try

            Try
                Dim et As StackTrace = New StackTrace()
                ' Built from the constructor's call stack, one valid method per line. StackTrace
                ' falls back to it when the wrapped exception carries no trace of its own.
                et = New StackTrace()
                For i As Integer = 0 To et.FrameCount - 1
                    Dim method = et.GetFrame(i).GetMethod
                    If IsValidMethod(method) Then
                        msStackTraceEx &= method.ReflectedType.ToString & "." & method.ToString & vbCrLf
                    End If
                Next
            Catch
                msStackTraceEx = String.Empty
            End Try

            'set severity by style
            Select Case iMsgBoxStyle
                Case MsgBoxStyle.Exclamation : miSeverity = MTErrorLevel.Exclamation
                Case MsgBoxStyle.Information : miSeverity = MTErrorLevel.Information
                Case MsgBoxStyle.Critical : miSeverity = MTErrorLevel.Critical
                ' The default iMsgBoxStyle of -1 lands here, so severity starts as Information
                ' until a translation row overrides it.
                Case Else : miSeverity = MTErrorLevel.Information
            End Select

            'translate error
            Try

                'search the table for a match
                Dim sFilter As String = String.Format("LocationHandled LIKE {0} OR LocationThrown LIKE {1} OR Title LIKE {2} OR (LocationThrown is not null AND {3} LIKE '%' + LocationThrown + '%')", Util.Quote("%" + LocationHandled + "%"), Util.Quote("%" + LocationThrown + "%"), Util.Quote("%" + sDefaultTitle + "%"), Util.Quote(LocationThrown))

                'search the table on the location where the exception was thrown.  
                'Then, search later for the exception message in each translation row. That way, multiple exception messages can be translated, 
                'but location is looser so only some code (not each time) needs an error handler. But, that same code also needs to protect
                'against exceptions thrown at any line in that code by other classes.

                Dim aoTranslations = oTranslationTable.FindTableRows(Of DB_1_0.ErrorTranslationRow)(sFilter, "", DataViewRowState.None).ToArray

                Dim iMaxScore As Integer = -1 'start below any non-negative score
                mfTranslated = False

                For Each oTranslationRow As DB_1_0.ErrorTranslationRow In aoTranslations

                    'Formula for computing a score to apply to each translation row
                    'each row initially scores 0. Each field of the row scores:
                    ' - +1 if null. 
                    ' - +2 if it matches
                    ' - -1000 if it does not match
                    'The highest score wins. Highest score means: 1) match as many fields as possible and 
                    ' 2) for those fields that do not match, at least be null in those fields

                    'Reward: 
                    'More match -> more reward
                    'Fewer mismatch -> more reward
                    'No mismatches get LAST choice above nulls.

                    'find score for each row
                    Dim iScore As Integer = 0

                    ' Row values are matched as substrings of this exception's values. A shorter
                    ' row value, such as a bare class name, matches every method in that class.
                    Dim fMatchLocationHandled As Boolean = (Not oTranslationRow.IsLocationHandledNull AndAlso LocationHandled.Contains(oTranslationRow.LocationHandled))
                    Dim fMatchLocationThrown As Boolean = (Not oTranslationRow.IsLocationThrownNull AndAlso LocationThrown.Contains(oTranslationRow.LocationThrown))
                    Dim fMatchTitle As Boolean = (Not oTranslationRow.IsTitleNull AndAlso sDefaultTitle.Contains(oTranslationRow.Title))
                    Dim fMatchFindText As Boolean = (Not oTranslationRow.IsFindTextNull AndAlso ExceptionMessage.Contains(oTranslationRow.FindText))

                    ' Example: a row matching LocationThrown with the other three fields null
                    ' scores 2+1+1+1 = 5. One mismatched field drops any row below zero, e.g.
                    ' 2+2+2-1000 = -994.
                    iScore += TranslationRowFieldScore(fMatchLocationHandled, oTranslationRow.IsLocationHandledNull)
                    iScore += TranslationRowFieldScore(fMatchLocationThrown, oTranslationRow.IsLocationThrownNull)
                    iScore += TranslationRowFieldScore(fMatchTitle, oTranslationRow.IsTitleNull)
                    iScore += TranslationRowFieldScore(fMatchFindText, oTranslationRow.IsFindTextNull)

                    ' Uses >= so a later row wins a tie. The ID is recorded even for negative
                    ' scores, so it can point at a row whose text was never applied.
                    If iScore >= iMaxScore Then
                        iMaxScore = iScore
                        miErrorTranslationID = oTranslationRow.ErrorTranslationID
                    End If

                    ' Only rows with no mismatched field may supply text. The current best row
                    ' overwrites the fields; a lower-scoring row only fills ones still empty.
                    If iScore >= 0 Then
                        If iMsgBoxStyle = -1 And (iScore >= iMaxScore Or miSeverity = -1) And Not oTranslationRow.IsErrorLevelNull Then miSeverity = oTranslationRow.ErrorLevel
                        If (iScore >= iMaxScore Or Util.Empty(msFriendlyTitle)) And Not oTranslationRow.IsFriendlyTitleNull Then msFriendlyTitle = oTranslationRow.FriendlyTitle
                        If (iScore >= iMaxScore Or Util.Empty(msFriendlyMessage)) And Not oTranslationRow.IsFriendlyTextNull Then msFriendlyMessage = oTranslationRow.FriendlyText
                    End If


                Next

                ' Any row with no mismatch scores at least 4 (all four fields null). With no
                ' candidate rows the score stays -1 and the ID stays 0.
                mfTranslated = iMaxScore > 0

            Catch exTranslate As Exception
                'don't lose the current error, and don't throw another error either!
                ' that'd interefere with everything, and obliterate what we have now
            End Try

        End Sub

        Public Overrides ReadOnly Property StackTrace As String
            Get
                Dim sReturn As String = ""
                If InnerException IsNot Nothing Then
                    sReturn = InnerException.StackTrace
                End If
                If Util.Empty(sReturn) = False Then Return sReturn Else Return msStackTraceEx
            End Get
        End Property

        ''' <summary>
        ''' The three checks cover every combination, so the final Return 0 is never reached.
        ''' </summary>
        Private Function TranslationRowFieldScore(ByVal fMatches As Boolean, ByVal fIsNull As Boolean) As Integer

            If fMatches Then Return 2 'reward for matching
            If Not fMatches And Not fIsNull Then Return -1000 'punish not-matching, mostly overwhelmingly
            If Not fMatches And fIsNull Then Return 1 'reward nulls, not as highly as matches

            Return 0

        End Function

        ''' <summary>
        ''' Ignores ignored, ExUtil and error handler code. Only MinuteTraq and M2 code is taken
        ''' </summary>
        Private Function IsValidMethod(ByVal method As System.Reflection.MethodBase) As Boolean

            ' Types whose names start with "_" or that carry FriendlyErrorIgnore, on the method or
            ' its type, are never reported as a location.
            If method.ReflectedType.Name.StartsWith("_") Then Return False
            If Util.IsEmpty(method.GetCustomAttributes(False).OfType(Of M2Common.ExUtil.FriendlyErrorIgnore)) = False Then Return False

            If Util.IsEmpty(method.ReflectedType.GetCustomAttributes(False).OfType(Of M2Common.ExUtil.FriendlyErrorIgnore)) = False Then Return False

            Dim classnamespace As String = method.ReflectedType.Namespace
            ' Exact, case-sensitive namespace match; the namespace check below is
            ' case-insensitive.
            If classnamespace = "ExUtil" Then Return False 'ignore any ExUtil since those commonly exist externally to catch location exceptions
            If method.ReflectedType.Name.ToLower.Contains("errorhandler") Then Return False '...but, continue--do not take it, likely contains initial exceptions
            classnamespace = classnamespace.ToLower
            Return classnamespace.StartsWith("minutetraq") Or classnamespace.StartsWith("m2")
        End Function

        ''' <summary>
        ''' Get the full location where the error was handled, including method, line and file
        ''' </summary>
        Public ReadOnly Property LocationHandled() As String
            Get
                Return LocationFormat(moLocationHandled, True)
            End Get
        End Property

        ''' <summary>
        ''' Get the full location where the error was thrown, including method, line (if known) and file
        ''' </summary>
        Public ReadOnly Property LocationThrown() As String
            Get

                ' For SOAP-wrapped server errors the local frames only show the client side, so
                ' the location is parsed from the server trace text in the message.
                If InnerException.Message.StartsWith("System.Web.Services.Protocols.SoapException") Then
                    Return ParseServerException()
                Else
                    Return LocationFormat(moLocationThrown, True)
                End If

            End Get
        End Property

        ''' <summary>
        ''' Get the underlying exception message, cleaned of any web service wrapping
        ''' </summary>
        ''' <remarks>Performs any unboxing needed between the WebService and the Client</remarks>
        Public ReadOnly Property ExceptionMessage() As String
            Get

                ' Cached after the first read; the constructor's scoring loop is normally that
                ' first read.
                If Util.Empty(msExceptionMessage) = False Then Return msExceptionMessage

                'get our underlying exception
                msExceptionMessage = InnerException.Message.Replace("&quot;", "'")

                'handle web service remote exceptions
                If msExceptionMessage.IndexOf("System.Web.Services.Protocols.SoapException: Server was unable to process request. --->") = 0 Then

                    'pull out only the main remote message
                    msExceptionMessage = msExceptionMessage.Substring(msExceptionMessage.IndexOf(":", msExceptionMessage.IndexOf(":") + 1) + 1)
                    'remove any stacktrace, remotely or client-filled
                    Dim iTraceStart As Integer = msExceptionMessage.IndexOf("   at MinuteTraqWeb.")
                    If iTraceStart < 0 Then iTraceStart = msExceptionMessage.IndexOf("   at MinuteTraqService.")
                    ' The trace is cut only when found past position 0. Dropping one extra
                    ' character also removes the character just before "   at".
                    If iTraceStart > 0 Then msExceptionMessage = msExceptionMessage.Substring(0, iTraceStart - 1).Trim
                End If

                ' Keeps only the text after the first "-->", discarding any outer wrapper text.
                If msExceptionMessage.IndexOf("-->") >= 0 Then msExceptionMessage = msExceptionMessage.Substring(msExceptionMessage.IndexOf("-->") + 3).Trim

                If msExceptionMessage.IndexOf("Access Denied: ") = 0 Then
                    ' 15 is the length of "Access Denied: ".
                    msExceptionMessage = msExceptionMessage.Substring(15).Trim
                    ' During construction this runs before any translation row is applied, so
                    ' msFriendlyMessage is still empty here and a matching row's FriendlyTitle can
                    ' later replace this title.
                    If Util.Empty(msFriendlyMessage) Then msFriendlyTitle = "Access Denied"
                End If

                'replace exception message with "see innerexception..." because innerexception often has more info
                'just grab the first one
                Dim ex As Exception = Me
                ' Starts at Me, so the first step moves to the wrapped exception. It stops at the
                ' first message without the phrase (compared case-insensitively) or at the end of
                ' the chain.
                While ContainsIgnoreCase(msExceptionMessage, "see the inner exception") AndAlso ex.InnerException IsNot Nothing
                    ex = ex.InnerException
                    msExceptionMessage = ex.Message
                End While

                'return it
                Return msExceptionMessage

            End Get
        End Property

        ''' <summary>
        ''' Get user-friendly exception message if given, else pass the exception message
        ''' </summary>
        Public Overrides ReadOnly Property Message() As String
            Get
                If Util.Empty(msFriendlyMessage) Then
                    Return ExceptionMessage
                Else
                    Return msFriendlyMessage
                End If
            End Get
        End Property

        ''' <summary>
        ''' Get friendly title for the error
        ''' </summary>
        Public ReadOnly Property Title() As String
            Get
                Return msFriendlyTitle
            End Get

        End Property

        ''' <summary>
        ''' Get or set whether to display this exception to the user (not quiet) or not
        ''' </summary>
        Public Property Quiet() As Boolean
            Get
                Return mfQuiet
            End Get
            Set(ByVal value As Boolean)
                mfQuiet = value
            End Set
        End Property

        Public ReadOnly Property ErrorLevel() As MTErrorLevel
            Get
                Return miSeverity
            End Get
        End Property


        ''' <summary>
        ''' Get the appropriate error MessageBoxStyle
        ''' </summary>
        Public ReadOnly Property ErrorMessageStyle() As MsgBoxStyle

            Get
                ' Only Critical maps to Critical; Information and Exclamation both show as
                ' Exclamation.
                If ErrorLevel = MTErrorLevel.Critical Then
                    Return MsgBoxStyle.Critical
                Else
                    Return MsgBoxStyle.Exclamation
                End If
            End Get

        End Property

        Public ReadOnly Property ErrorTranslationID As Integer
            Get
                Return miErrorTranslationID
            End Get
        End Property

        Public ReadOnly Property Translated As Boolean
            Get
                Return mfTranslated
            End Get
        End Property


        Private Function LocationFormat(ByVal oLocation As StackFrame, ByVal fIncludeLineNumber As Boolean) As String
            Try
                ' Returns text rather than Nothing so the translation filter and Contains checks
                ' always get a string.
                If oLocation Is Nothing Then Return "Location Not Supplied"
                Dim m As System.Reflection.MethodBase = oLocation.GetMethod
                Dim t As Type = m.ReflectedType
                Return LocationFormat(t.FullName & "." & m.Name & "()", IifT(fIncludeLineNumber, oLocation.GetFileLineNumber, 0), t.Assembly.GetName.Name)
            Catch ex As Exception
                Return "UNKNOWN ERROR"
            End Try

        End Function

        Private Function LocationFormat(ByVal sFullMethodName As String, ByVal iLineNumber As Integer, ByVal sPath As String) As String

            ' Example: "NS.Type.Method():42 in AssemblyName". The line part is omitted when the
            ' number is 0, as it is when no debug info was captured.
            Return sFullMethodName.Trim & IifT(iLineNumber > 0, ":" & iLineNumber, "") & " in " & sPath.Trim

        End Function

        Private Function ParseServerException() As String

            Dim sMessage As String = InnerException.Message

            'at minutetraqweb.util.errorlog.logerror
            Try
                '   MinuteTraqWeb.Util.ErrorLog.LogError(System.String sError, System.String sExceptionError, System.String sPage, System.String sSource, System.Exception ex) 

                Dim fSkip As Integer = 0
                Do
                    ' +3 skips "at " so the frame text starts at the type name. Frames inside
                    ' MinuteTraqWeb.Util, the server error logger, are passed over.
                    fSkip = sMessage.IndexOf("at MinuteTraqWeb", fSkip)
                    If fSkip > -1 Then fSkip += 3
                Loop While fSkip > -1 AndAlso sMessage.Substring(fSkip).StartsWith("MinuteTraqWeb.Util")

                ' A frame's text ends at the next "at MinuteTraqWeb", else at the
                ' end-of-inner-trace marker, else at the end of the message.
                Dim iClassEnd As Integer = sMessage.IndexOf("at MinuteTraqWeb", fSkip + 1)
                If iClassEnd = -1 Then iClassEnd = sMessage.IndexOf("--- End of inner exception stack trace ---")
                If iClassEnd = -1 Then iClassEnd = sMessage.Length '(just go to end)
                Dim sStack As String = sMessage.Substring(fSkip, iClassEnd - fSkip)

                Dim iSF As Integer = sStack.IndexOf(")")
                Dim sSub As String = sStack.Substring(0, iSF + 1)
                Dim iLine As Integer = 0
                Dim iLF As Integer = sStack.IndexOf(":line")
                If iLF <> -1 Then iLine = CInt(Val(sStack.Substring(iLF + ":line".Length).Trim))
                If iLF = -1 Then iLF = sStack.Length
                ' +3 lands on the space after " in", which LocationFormat trims. Any parsing
                ' failure falls through to "UNKNOWN ERROR".
                Dim sFile As String = sStack.Substring(sSub.Length + 3, iLF - (sSub.Length + 3))

                Return LocationFormat(sSub, iLine, sFile)

            Catch
                Return "UNKNOWN ERROR"
            End Try


        End Function

    End Class


End Namespace
