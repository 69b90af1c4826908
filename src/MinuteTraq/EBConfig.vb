Option Explicit On

Imports log4net
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Net
Imports System.IO

''' <summary>
''' Configuration for MinuteTrac agency web client
''' </summary>
''' <remarks></remarks>
Public Class EBConfig
       Private Shared logger As log4net.ILog = log4net.LogManager.GetLogger(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType)

	Private Shared _instance As EBConfig

	Private Shared ReadOnly _lock As Object = New Object()


	''' <summary>
	''' The agency for which meetings are being imported.
	''' </summary>
	''' <value></value>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Property Agency() As String
		Get
			Return Me._agency
		End Get
		Set(ByVal value As String)
			Me._agency = value
		End Set
	End Property
	Private _agency As String

	''' <summary>
	''' The number of days ahead of today to import meetings.
	''' </summary>
	''' <value></value>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Property LookAheadDays() As Int32
		Get
			Return Me._lookAheadDays
		End Get
		Set(ByVal value As Int32)
			Me._lookAheadDays = value
		End Set
	End Property
	Private _lookAheadDays As Int32

	''' <summary>
	''' The url to request the json from.
	''' &lt;agency&gt; gets replaced with agency
	''' &lt;EBRange&gt; gets replaced with range
	''' </summary>
	''' <value></value>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Property RequestUrl() As String
		Get
			Return Me._requestUrl
		End Get
		Set(ByVal value As String)
			Me._requestUrl = value
		End Set
	End Property
	Private _requestUrl As String

	''' <summary>
	''' the last time EB was run.
	''' </summary>
	''' <value></value>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Property LastDateTimeRun() As Nullable(Of DateTime)
		Get
			Return Me._lastDateTimeRun
		End Get
		Set(ByVal value As Nullable(Of DateTime))
			Me._lastDateTimeRun = value
		End Set
	End Property
	Private _lastDateTimeRun As Nullable(Of DateTime)

	''' <summary>
	''' The times to run the event builder per EB interface day
	''' comma separated list of times i.e. 8:00:00, 20:00:00
	''' </summary>
	''' <value></value>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Property RunTimesPerDay() As String
		Get
			Return Me._runTimesPerDay
		End Get
		Set(ByVal value As String)
			Me._runTimesPerDay = value
		End Set
	End Property
	Private _runTimesPerDay As String

	Public Property LookBackDaysForDelete() As Int32
		Get
			Return Me._lookBackDaysForDelete
		End Get
		Set(ByVal value As Int32)
			Me._lookBackDaysForDelete = value
		End Set
	End Property
	Private _lookBackDaysForDelete As Int32

       Public Property WebTimeout() As Int32
           Get
               Return Me._webTimeout
           End Get
           Set(ByVal value As Int32)
               Me._webTimeout = value
           End Set
       End Property
       Private _webTimeout As Int32

	Private Sub New()

	End Sub

	Private Shared Function ConfigFilePath() As String
		Return IO.Path.Combine(MinuteTraqApp.PathUserDataFolder, "EBConfig.xml")
	End Function

	''' <summary>
	''' get the one and only instance of this class.
	''' </summary>
	''' <value></value>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Shared ReadOnly Property Instance() As EBConfig
		Get
			' The first call creates the single instance under the lock, so concurrent first
			' calls never build two copies or write the defaults file twice.
			SyncLock _lock
				If _instance Is Nothing Then
					If Not File.Exists(ConfigFilePath()) Then
						_instance = New EBConfig()
						_instance._agency = String.Empty
						_instance._lookAheadDays = 3
                           logger.InfoFormat("request url before http to https change - requesturl is {0} - EBConfig.vb, Instance() method", _instance._requestUrl)
                           _instance._requestUrl = "https://<agency>.meetings.example/api/meeting?group=0&range=<EBRange>"
                           logger.InfoFormat("request url after http to https change - requesturl is {0} - EBConfig.vb, Instance() method", _instance._requestUrl)
                           _instance._lastDateTimeRun = New Nullable(Of DateTime)()
						_instance._runTimesPerDay = "8:00:00,20:00:00"
						_instance._lookBackDaysForDelete = 10
						' 10 * 60 * 1000 = 600000 milliseconds, which is ten minutes.
						_instance.WebTimeout = 10 * 60 * 1000
						' The defaults are written straight away, so the next start reads them
						' from the file instead.
						_instance.Save()
					Else
						' Only the public read/write properties are written to or read from
						' the file, so the fields behind them must stay exposed through
						' properties to persist.
						Dim deserializer As New XmlSerializer(GetType(EBConfig))
						Dim reader As XmlReader = XmlReader.Create(ConfigFilePath())
						_instance = CType(deserializer.Deserialize(reader), EBConfig)
						reader.Close()
					End If
				End If

			End SyncLock


			Return _instance
		End Get
	End Property

	''' <summary>
	''' the run times for today, in date format for easy compare.
	''' </summary>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Function GetRunTimes() As List(Of DateTime)
		Dim dtNow As DateTime = DateTime.Now
		Dim runTimes As New List(Of DateTime)
		For Each runTime As String In Me.RunTimesPerDay.Split(","c)
			' Each time is put on today's date, so "20:00:00" becomes today at 20:00. A time
			' that does not parse makes DateTime.Parse throw.
			runTimes.Add(DateTime.Parse(dtNow.Year.ToString() & "/" & dtNow.Month.ToString() & "/" & dtNow.Day.ToString() & " " & runTime))
		Next
		' The times are sorted so NextRunTime can take the first one later than now.
		runTimes.Sort()
		Return runTimes
	End Function

	''' <summary>
	''' the next time the event builder should run.
	''' </summary>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Function NextRunTime() As DateTime
		Dim nowDate As DateTime = DateTime.Now
		Dim nextRun As DateTime = nowDate
		Dim dtRunTimes As List(Of DateTime) = GetRunTimes()
		Dim foundNextRunTime As Boolean = False
		For Each runTime As DateTime In dtRunTimes
			' The comparison is strict, so a run time equal to now counts as passed.
			If DateTime.Compare(nowDate, runTime) < 0 Then
				nextRun = runTime
				foundNextRunTime = True
				Exit For
			End If
		Next

		' With run times of 8:00 and 20:00 and a current time of 21:00, the next run is
		' tomorrow at 8:00. With no run times at all, the current time is returned.
		If Not foundNextRunTime And dtRunTimes.Count > 0 Then
			'it must be tomorrow
			nextRun = dtRunTimes(0).AddDays(1)
		End If

		Return nextRun
	End Function

	''' <summary>
	''' Create a request url for the range.
	''' </summary>
	''' <param name="range"></param>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Function FormatRequestUrl(ByVal range As String) As String
		' With no agency set, an empty string is returned rather than a URL.
		If Not String.IsNullOrEmpty(Me.Agency) Then
			' Replace is case-sensitive, so the placeholders must match "<agency>" and
			' "<EBRange>" exactly.
			Return (Me.RequestUrl.Replace("<agency>", Agency).Replace("<EBRange>", range))
		End If

		Return String.Empty
	End Function

	Public Sub Save()
		Dim serializer As New XmlSerializer([GetType]())
		' An existing file at the path is overwritten.
		Dim writer As XmlWriter = XmlWriter.Create(ConfigFilePath())
		serializer.Serialize(writer, Me)
		writer.Close()
	End Sub

End Class
   Public Class EBWebClient
       Inherits WebClient

       Private _TimeoutMS As Int32 = 0

       Public Sub New()

       End Sub


       Public Sub New(ByVal TimeoutMS As Int32)
           _TimeoutMS = TimeoutMS
       End Sub

       Public WriteOnly Property setTimeout As Int32
           Set(value As Int32)
               _TimeoutMS = value
           End Set
       End Property

       Protected Overrides Function GetWebRequest(ByVal address As System.Uri) As System.Net.WebRequest
           Dim w As System.Net.WebRequest = MyBase.GetWebRequest(address)
           ' Zero leaves the default timeout of the request. The value is applied as each request
           ' is created, so a change affects only later requests.
           If _TimeoutMS <> 0 Then w.Timeout = _TimeoutMS

           Return w
       End Function
   End Class
