' Shared helpers for NUnit tests that cover text streams, random test data, sort assertions and
' timing checks. LocalFileService holds state that is used across calls, so it must be set before
' AssertFileTokenStreamEquals or GetDataFiles runs. One shared Random feeds every random helper.
' The speed-test methods time each action through TestActionTime, which asserts a time limit and
' returns the elapsed milliseconds. They gather those results in TimeTestResults for reporting.
Imports System.IO
Imports System.Text

Imports M2Common
Imports NUnit.Framework

Public Class TestHelper
    ''' <summary>
    ''' Backing field for LocalFileService. It stays Nothing until a test assigns it.
    ''' </summary>
    Private Shared mLocalFileHelper As ILocalFileHelperService
    ''' <summary>
    ''' One generator, created once, backs every random helper in this class.
    ''' </summary>
    Private Shared Rnd As New Random
    Public Shared Property LocalFileService As ILocalFileHelperService
        Get
            Return mLocalFileHelper
        End Get
        Set(value As ILocalFileHelperService)
            mLocalFileHelper = value
        End Set
    End Property

    ''' <summary>
    ''' Builds a MemoryStream holding the bytes that Util.StringToFileData produces for the text,
    ''' positioned at the start ready to read.
    ''' </summary>
    Public Shared Function CreateTextStream(text As String) As Stream
        '' Write to memory
        Dim Stream As New MemoryStream

        '' Convert string to byte array
        Dim Bytes() As Byte = Util.StringToFileData(text)

        '' Write to stream
        Stream.Write(Bytes, 0, Bytes.Length)
        ' Without this rewind the stream would sit at its end, and a reader would get empty text.
        Stream.Seek(0, SeekOrigin.Begin)
        Return Stream
    End Function
    ''' <summary>
    ''' Rewinds first so the whole stream is read wherever its position was. Closing the
    ''' StreamReader also closes the stream, so the stream can't be read again afterwards.
    ''' </summary>
    Public Shared Function GetTextFromStream(stream As Stream) As String
        stream.Seek(0, SeekOrigin.Begin)
        Dim reader As New StreamReader(stream)
        Dim fileText As String = reader.ReadToEnd
        reader.Close()
        Return fileText
    End Function
    Public Shared Sub AssertTextStreamEquals(stream As Stream, expected As String, Optional failMessage As String = Nothing)
        Assert.AreEqual(expected, GetTextFromStream(stream), failMessage)
    End Sub
    ''' <summary>
    ''' Opens the token's stream through LocalFileService, so that property must be set first.
    ''' </summary>
    Public Shared Sub AssertFileTokenStreamEquals(token As FileToken, expected As String, Optional failMessage As String = Nothing)
        AssertTextStreamEquals(FileTokenUtil.OpenTokenStream(LocalFileService, token), expected, failMessage)
    End Sub

    ''' <summary>
    ''' The GUID suffix makes repeats practically impossible, for example "User" becomes "User"
    ''' followed by a 36-character GUID.
    ''' </summary>
    Public Shared Function RandomString(prefix As String) As String
        Return prefix & Guid.NewGuid.ToString
    End Function
    Public Shared Function RandomItem(Of T)(ParamArray items() As T) As T
        ' Next(n) returns 0 to n-1, so each argument is equally likely. With no arguments, Next(0)
        ' returns 0 and the index is out of range.
        Dim index As Integer = Rnd.Next(items.Count)
        Return items(index)
    End Function
    Public Shared Function RandomElement(Of T)(items As IEnumerable(Of T)) As T
        ' Count and ElementAt may each walk a lazy sequence separately.
        Dim index As Integer = Rnd.Next(items.Count)
        Return items.ElementAt(index)
    End Function
    Public Shared Function RandomBool() As Boolean
        Return RandomItem(False, True)
    End Function
    Public Shared Function RandomNullableBool() As Boolean?
        ' Nothing, False and True each come back about a third of the time.
        Return RandomItem(Of Boolean?)(Nothing, False, True)
    End Function
    Public Shared Function RandomNullableShort(min As Short, max As Short) As Short?
        ' Trace for min 1, max 5: Next(4) gives 0 to 3, so Val is 0 to 3. A 0 falls below min and
        ' yields Nothing, so the possible results are Nothing, 1, 2 and 3.
        Dim Val As Short = min - 1 + Rnd.Next(max - min)
        If (Val < min) Then
            Return Nothing
        Else
            Return Val
        End If
    End Function
    Public Shared Function RandomInt(min As Integer, max As Integer) As Integer
        ' max is exclusive, so RandomInt(1, 3) returns only 1 or 2.
        Return Rnd.Next(min, max)
    End Function

    ''' <summary>
    ''' Appends the marker or strips it, so two calls return the original, e.g. "a" becomes
    ''' "a$toggled$" and then "a".
    ''' </summary>
    Public Shared Function ToggleString(text As String) As String
        Dim suffix As String = "$toggled$"
        Return If(text.EndsWith(suffix),
                      text.Substring(0, text.LastIndexOf(suffix)),
                      text & suffix)
    End Function
    ''' <summary>
    ''' Randomly separate a specified enumerable into two new enumerables
    ''' </summary>
    ''' <param name="items">The enumerable to separate (source)</param>
    ''' <returns>The second enumerable</returns>
    Public Shared Function RandomSubset(Of T)(items As IEnumerable(Of T), minimum As Integer) As T()
        ' When there are no more items than minimum, every item is returned as a new array.
        If (items.Count <= minimum) Then Return items.ToArray
        Dim primaryList As List(Of T) = New List(Of T)(items)
        Dim secondaryList As List(Of T) = New List(Of T)
        ' Next is exclusive at the top, so between minimum and Count-1 items are moved.
        Dim loop_amt As Integer = Rnd.Next(minimum, items.Count)
        While (loop_amt > 0 AndAlso primaryList.Count > 0)
            Dim item As T = RandomElement(primaryList)
            ' Remove takes out the first equal element, which keeps duplicates counted correctly
            ' as items move.
            primaryList.Remove(item)
            secondaryList.Add(item)
            loop_amt -= 1
        End While
        Return secondaryList.ToArray
    End Function

    ''' <summary>
    ''' Sorts a copy by keySelector, then walks the original list and checks each element against
    ''' the front of the sorted copy. OrderBy and OrderByDescending are stable, so elements with
    ''' equal keys must keep their original relative order.
    ''' </summary>
    Public Shared Sub AssertListSorted(Of T, TCompare)(list As IEnumerable(Of T), keySelector As Func(Of T, TCompare), descending As Boolean)
        Dim remaining As New LinkedList(Of T)(IIf(descending,
                                                  list.OrderByDescending(keySelector),
                                                  list.OrderBy(keySelector)))
        For Each item As T In list
            ' Value types are compared by equality, since each is boxed separately; reference
            ' types are compared by identity.
            If GetType(T).IsValueType Then
                Assert.AreEqual(item, remaining.First.Value, "List is not sorted!")
            Else
                Assert.AreSame(item, remaining.First.Value, "List is not sorted!")
            End If
            ' Drops the matched element so the next item is compared with the next expected one.
            remaining.RemoveFirst()
        Next
    End Sub


    ''' <summary>
    ''' Times a single run with a Stopwatch and fails the test when it exceeds maxSeconds. For
    ''' example, maxSeconds 2 allows up to 2000 ms. The elapsed time is returned only when the
    ''' assertion passes.
    ''' </summary>
    Public Shared Function TestActionTime(action As Action, actionDescription As String, maxSeconds As Integer) As Long


        Dim timer As New System.Diagnostics.Stopwatch



        timer.Start()
        action.Invoke()
        timer.Stop()
        ' The 1000L keeps the multiplication in Long.
        Assert.LessOrEqual(timer.ElapsedMilliseconds, maxSeconds * 1000L, actionDescription & " took longer than " & CStr(maxSeconds) & " seconds.")

        Return timer.ElapsedMilliseconds

    End Function

    ''' <summary>
    ''' One timing sample: the key it was measured for and the elapsed milliseconds.
    ''' </summary>
    Public Class TimeTestResult(Of TKey)
        Public Key As TKey
        Public Value As Long
        Public Overrides Function ToString() As String
            Return "#" & Key.ToString & "->" & CStr(Value)
        End Function

    End Class
    Public Class TimeTestResults(Of TKey)
        Public Times As New List(Of TimeTestResult(Of TKey))

        Public ReadOnly Property MaximumTime As TimeTestResult(Of TKey)
            Get
                ' Returns Nothing for an empty list instead of searching it.
                Return If(Times.Count = 0,
                         Nothing,
                         Times.MaxElement(Function(x) x.Value))
            End Get
        End Property
        Public ReadOnly Property AverageTime As Long
            Get
                ' Average over an empty list throws InvalidOperationException. The Double result
                ' is converted to Long.
                Return Times.Average(Function(x) x.Value)
            End Get
        End Property
        Public Overrides Function ToString() As String
            Dim sb As New StringBuilder
            sb.Append("Max Time=").Append(MaximumTime.ToString()).AppendLine
            sb.Append("Average Time=").Append(AverageTime()).AppendLine
            sb.Append("Total Time=").AppendLine(Times.Sum(Function(x) x.Value)).AppendLine
            Return sb.ToString
        End Function
        Public Function GetAllResults() As String
            ' Slowest samples come first, one per line.
            Dim sortedResults As IOrderedEnumerable(Of TimeTestResult(Of TKey)) = From t In Times Order By t.Value Descending
            Return sortedResults.Select(Function(t) t.ToString).StringJoin(vbNewLine)
        End Function
    End Class


    ''' <summary>
    ''' Times action once per key, each under the maxSeconds limit. Any exception, a failed time
    ''' assertion included, is rethrown wrapped in one that names the key.
    ''' </summary>
    Public Shared Function PerformSpeedTest(Of TKey)(keys As IEnumerable(Of TKey),
                                                     action As Action(Of TKey),
                                                     actionDescription As Func(Of TKey, String),
                                                     maxSeconds As Integer,
                                                     Optional preloadCacheData As Boolean = True) As TimeTestResults(Of TKey)
        Dim results As New TimeTestResults(Of TKey)
        Dim firstPass As Boolean = True
        For Each key As TKey In keys
            Try
                ' Only the first key gets an untimed warm-up run, and only when preloadCacheData
                ' is True.
                If (firstPass And preloadCacheData) Then
                    'Load data into the cache BEFORE performing the timing test
                    action.Invoke(key)
                    firstPass = False
                End If
                Dim time As Long = TestActionTime(Sub() action.Invoke(key), actionDescription.Invoke(key), maxSeconds)
                results.Times.Add(New TimeTestResult(Of TKey) With {.Key = key, .Value = time})
            Catch ex As Exception
                Throw New Exception("Error processing key " & key.ToString, ex)
            End Try

        Next
        Return results
    End Function

    Public Shared Function PerformSpeedTest(action As Action, numTrials As Integer, ignoreFirstTrial As Boolean, maxSeconds As Integer) As TimeTestResults(Of Integer)
        Dim results As New TimeTestResults(Of Integer)
        ' The warm-up run is not recorded, so the trials are keyed 1 to numTrials.
        If (ignoreFirstTrial) Then action.Invoke()
        For index As Integer = 1 To numTrials
            Dim time As Long = TestActionTime(action, "Trial #" + CStr(index), maxSeconds)
            results.Times.Add(New TimeTestResult(Of Integer) With {.Key = index, .Value = time})
        Next
        Return results
    End Function

    ''' <summary>
    ''' Like TestActionTime, but with no limit or assertion. The sample is appended to the caller's
    ''' results under description.
    ''' </summary>
    Public Shared Sub MeasureSpeed(description As String, fnAction As Action, results As TimeTestResults(Of String))
        Dim timer As New System.Diagnostics.Stopwatch
        timer.Start()
        fnAction.Invoke()
        timer.Stop()
        results.Times.Add(New TimeTestResult(Of String) With {.Key = description, .Value = timer.ElapsedMilliseconds})
    End Sub

    ''' <summary>
    ''' Reads the top-level files of numbered data folders, asking for 1000, 2000 and so on. It
    ''' stops after the first folder with no files. For example, if 1000 and 2000 hold files and
    ''' 3000 is empty, three folders are read. A folder that doesn't exist makes GetFiles throw.
    ''' </summary>
    Public Shared Function GetDataFiles(fileType As Enums.DataFileType) As IEnumerable(Of FileInfo)
        Dim Files As New List(Of FileInfo)
        With LocalFileService
            Dim index As Integer = 1
            Dim folderFiles() As FileInfo
            Do
                Dim folder As String = .GetDataFolder(fileType, index * 1000)
                folderFiles = New DirectoryInfo(folder).GetFiles("*", SearchOption.TopDirectoryOnly)
                Files.AddRange(folderFiles)
                index += 1
            Loop While folderFiles.Length > 0
        End With

        Return Files
    End Function

    Public Shared Function TestDownloadFile(url As String) As FileInfo
        '' Get temp file location to use for a double-check
        Dim tempFileLocation As String = System.IO.Path.GetTempFileName
        '' Attempt download
        Using client = New System.Net.WebClient
            ' GetTempFileName has already created an empty file here. The returned FileInfo lets
            ' the caller check that the download filled it. A failed download throws, and the temp
            ' file is left in place.
            client.DownloadFile(url, tempFileLocation)
        End Using

        '' Does the file exist?
        Return New FileInfo(tempFileLocation)
    End Function
End Class
