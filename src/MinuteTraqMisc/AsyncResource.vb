Imports M2Common

''' <summary>
''' Holds a value that another thread fills in. Reading Item blocks the caller until SetData runs or
''' the timeout passes.
''' </summary>
Public Class AsyncResource(Of T)
    Private mData As T
    Private mDataLoaded As Boolean
    Private mAccessTime As Date
    ''' <summary>
    ''' Timeout in seconds for Item. After it, Item returns mData as it stands, which is the default
    ''' of T if nothing was set.
    ''' </summary>
    Private mMaxWaitSeconds As Integer = 20
    ''' <summary>
    ''' Waits for data to be loaded into the resource if it is being waited on. If no signal arrives after MaxWaitSeconds, the current value for T will be returned.
    ''' </summary>
    Public ReadOnly Property Item As T
        Get
            'if no one has checked for data yet, initialize an access time
            If Not IsValidDate(mAccessTime) Then mAccessTime = Date.Now
            'wait while no data is loaded (wait = no load and seconds since access < timeout)
            While Not (mDataLoaded) AndAlso SecondsAgo(mAccessTime) < mMaxWaitSeconds
                ' Polls every 50 ms, so a loaded value is picked up at most about 50 ms late.
                Threading.Thread.Sleep(50)
            End While
            'return either the new data or the default value for T
            Return mData
        End Get
    End Property
    ''' <summary>
    ''' Returns the current value if it exists. Does not block execution if no value exists.
    ''' </summary>
    Public Function GetItemWithoutWait() As T
        Return mData
    End Function
    Public Sub SetData(data As T)
        mData = data
        Threading.Thread.MemoryBarrier()
        mDataLoaded = True
    End Sub
    Public Sub InvalidateData()
        mDataLoaded = False
        mData = Nothing
        ' Clearing the access time lets the next Item read start a fresh timeout.
        mAccessTime = DateUtil.CMinDate
    End Sub
    Public ReadOnly Property IsWaitingForData As Boolean
        Get
            Return Not (mDataLoaded) AndAlso Not (IsValidDate(mAccessTime))
        End Get
    End Property
End Class
