using System;
using System.Collections.Generic;
using System.Linq;
using System.ServiceModel;
using System.ServiceModel.Description;
using Tallerio.MeetingServer.ServiceInterfaces;
using System.Timers;

namespace Tallerio.Components.CommunicationWrapper
{
    /// <summary>
    /// Component created for client communication with the server. Provides components all client channels and event callback subscriptions and notifications.
    /// </summary>
    public class CommManager : IDisposable, ICommManager
    {
        /// <summary>
        /// Name of the event raised when the connection is established.
        /// </summary>
        static readonly string CONNECTED_EVENT = "Connected";

        /// <summary>
        /// Name of the event raised when the connection is lost.
        /// </summary>
        static readonly string DISCONNECTED_EVENT = "Disconnected";

        /// <summary>
        /// The value is in milliseconds, as used by Timer.Interval.
        /// </summary>
        private const double HEARTBEAT_INTERVAL = 500;

        /// <summary>
        /// Internal tracking of client's connection status with server.
        /// </summary>
        private bool _connected = false;        

        /// <summary>
        /// Heartbeat interval timer for iterating to poll the server for connection status.
        /// </summary>
        private System.Timers.Timer _heartbeatTimer = null;

        /// <summary>
        /// ClientContext to be passed for communication channel calls.
        /// </summary>
        private ClientContext _clientContext = null;

        /// <summary>
        /// Meeting server address.
        /// </summary>
        private string _meetingServerAddress = string.Empty;

        /// <summary>
        /// Active Channel Factory that manages meeting channel.
        /// </summary>
        private ChannelFactory<IMeetingManager> _meetingChannelFactory = null;

        /// <summary>
        /// Active Channel Factory that manages event manager channel.
        /// </summary>
        private DuplexChannelFactory<IEventServer> _eventChannelFactory = null;

        /// <summary>
        /// Instance of event manager to be used as callback mechanism for server callbacks.
        /// </summary>
        private EventClient _eventClient = null;

        /// <summary>
        /// Communication Channel to be used for communication with server event manager.
        /// </summary>
        private IEventServer _eventChannel = null;

        /// <summary>
        /// Communication Channel to be used for communication with server's meeting manager.
        /// </summary>
        private IMeetingManager _MeetingManagerChannel = null;

        /// <summary>
        /// Facade communication object for MeetingManager that load balances between the various communication channels.
        /// </summary>
        private MeetingManagerFacade _MeetingManagerFacade = null;

        /// <summary>
        /// This event carries server events and also the local "Connected" and "Disconnected"
        /// notifications. Subscribers tell them apart by the event name. It can be raised from a
        /// timer thread or a callback thread.
        /// </summary>
        public event EventHandler<ProcessItemEventArgs> EventManagerEvent;

        /// <summary>
        /// Get current client id used for current channel. Always returns the current id even if the current channel gets disconnected.
        /// </summary>
        public string ClientId 
        {
            get 
            { 
                return ((_clientContext != null) ? _clientContext.ClientId : string.Empty); 
            }
        }

        /// <summary>
        /// Retrieves the MeetingManagerFacade which reroutes calls to actual communication channel as needed.
        /// </summary>
        public virtual IMeetingManager MeetingManagerChannel 
        {
            get
            {
                // The same facade instance is returned for the whole lifetime of this object. Only
                // its inner channel is swapped when a connection is made.
                return _MeetingManagerFacade;
            }
        }

        /// <summary>
        /// Retrieves the meeting manager endpoint configured for use.
        /// </summary>
        /// <returns></returns>
        public ServiceEndpoint GetMeetingManagerEndpoint() 
        {
            ServiceEndpoint endPoint = null;

            if (_meetingChannelFactory != null) 
            {
                endPoint = _meetingChannelFactory.Endpoint;
            }

            // Returns null after Dispose, because the factory is created in every constructor path
            // and cleared only there.
            return endPoint;
        }

        /// <summary>
        /// Default initializer for CommManager.
        /// </summary>
        public CommManager()
        {
            InitCommManager(string.Empty);
        }

        /// <summary>
        /// Overload initializer for CommManager.
        /// </summary>
        /// <param name="meetingServerAddress">Dynamic meeting server address.</param>
        public CommManager(string meetingServerAddress)
        {
            InitCommManager(meetingServerAddress);
        }

        /// <summary>
        /// Initializes a new instance of the CommManager class.
        /// </summary>
        /// <param name="meetingServerAddress">Optional parameter for specifying the server address for creating a valid communication channel.</param>
        private void InitCommManager(string meetingServerAddress) 
        {
            _MeetingManagerFacade = new MeetingManagerFacade();
            _meetingServerAddress = meetingServerAddress;
            // One id is created per instance and reused for every reconnect. This is why ClientId
            // stays the same after a loss.
            _clientContext = new ClientContext(Guid.NewGuid().ToString(), DateTime.Now);
            // Server callbacks arrive through the event client and are forwarded to
            // EventManagerEvent subscribers.
            _eventClient = new EventClient(new EventHandler<ProcessItemEventArgs>(EventQueue_OnItemProcessing));

            if (_meetingServerAddress != string.Empty)
            {
                // The host is combined with a fixed port 6969 and the paths /Service and /Event.
                // The binding still comes from the named endpoint configuration, and only the
                // address is overridden.
                EndpointAddress serviceEndPntAddr = new EndpointAddress(new Uri(string.Format("net.tcp://{0}:6969/Service", _meetingServerAddress)));
                EndpointAddress eventEndPntAddr = new EndpointAddress(new Uri(string.Format("net.tcp://{0}:6969/Event", _meetingServerAddress)));

                _meetingChannelFactory = new ChannelFactory<IMeetingManager>("MeetingManager", serviceEndPntAddr);
                _eventChannelFactory = new DuplexChannelFactory<IEventServer>(_eventClient, "EventManager", eventEndPntAddr);
            }
            else
            {
                // With no address given, both the address and the binding are taken from the
                // "MeetingManager" and "EventManager" endpoint configurations.
                _meetingChannelFactory = new ChannelFactory<IMeetingManager>("MeetingManager");
                _eventChannelFactory = new DuplexChannelFactory<IEventServer>(_eventClient, "EventManager");
            }

            _heartbeatTimer = new System.Timers.Timer();
            // With AutoReset off, each Start raises Elapsed once. The handler restarts the timer
            // only when it finishes, so ticks never overlap even when server calls are slow.
            _heartbeatTimer.AutoReset = false;
            _heartbeatTimer.Elapsed += new ElapsedEventHandler(_heartbeatTimer_Elapsed);
            // The first tick fires after 10 ms so the first connection attempt starts almost at
            // once. The finally block of the tick handler then switches to HEARTBEAT_INTERVAL.
            _heartbeatTimer.Interval = 10;
            _heartbeatTimer.Start();
        }

        /// <summary>
        /// Event to delegate to the interface faulted event.
        /// </summary>
        /// <param name="sender">The sender of the event.</param>
        /// <param name="e">Event arguments.</param>
        private void _eventChannel_Faulted(object sender, EventArgs e)
        {
            // Only logs the fault. The actual rebuild happens on the next heartbeat that fails.
            if (_connected)
                Log.LogMessage("Error", string.Format("[ConnectionError] The event channel to the MeetingServer ({0}) has faulted. Recreating the event channel.", _meetingServerAddress));
        }

        /// <summary>
        /// Event to delegate to the interface faulted event.
        /// </summary>
        /// <param name="sender">The sender of the event.</param>
        /// <param name="e">Event arguments.</param>
        private void MeetingManagerChannel_Faulted(object sender, EventArgs e)
        {
            if (_connected)
                Log.LogMessage("Error", string.Format("[ConnectionError] The meeting manager channel to the MeetingServer ({0}) has faulted. Recreating the meeting manager channel.", _meetingServerAddress));
        }
        
        /// <summary>
        /// Timer Event handler that pings the server to check status of connection.
        /// </summary>
        /// <param name="sender">The sender of the event.</param>
        /// <param name="e">Event arguments.</param>
        private void _heartbeatTimer_Elapsed(object sender, ElapsedEventArgs e)
        {
            bool forceReconnect = false;
            _heartbeatTimer.Stop();
            // The timestamp is refreshed on every tick because the context is sent with the
            // heartbeat.
            _clientContext.TimeStamp = DateTime.Now;

            try
            {
                // Both channels are rebuilt only while disconnected. A channel that faults while
                // connected is kept until a heartbeat call below fails and clears _connected.
                if (!_connected)
                {
                    if (_eventChannel != null)
                    {
                        disposeChannel((IClientChannel)_eventChannel, _eventChannelFactory);
                        _eventChannel = null;
                        // Under Mono closing the channel disposed its factory's inner factory, so the new channel
                        // comes from a new factory of the same binding and address.
                        _eventChannelFactory.Abort();
                        _eventChannelFactory = new DuplexChannelFactory<IEventServer>(_eventClient, _eventChannelFactory.Endpoint.Binding, _eventChannelFactory.Endpoint.Address);
                    }

                    _eventChannel = _eventChannelFactory.CreateChannel();
                    ((IClientChannel)_eventChannel).Faulted += new EventHandler(_eventChannel_Faulted);
                    // The command list returned by registration is passed straight to the
                    // subscription, so registration must come first.
                    List<string> supportedCommands = _eventChannel.RegisterClient(_clientContext.ClientId);
                    _eventChannel.SubscribeToEvents(_clientContext.ClientId, supportedCommands);

                    if (_MeetingManagerChannel != null)
                    {
                        disposeChannel((IClientChannel)_MeetingManagerChannel, _meetingChannelFactory);
                        _MeetingManagerChannel = null;
                    }

                    _MeetingManagerChannel = _meetingChannelFactory.CreateChannel();
                    ((IClientChannel)_MeetingManagerChannel).Faulted += new EventHandler(MeetingManagerChannel_Faulted);
                }

                // Both channels are exercised on every tick. A failure on either one marks the
                // whole connection as lost.
                _eventChannel.Heartbeat(_clientContext);
                _MeetingManagerChannel.ProbeChannel();

                if (!_connected)
                {
                    // The facade is pointed at the new channel before the connection is reported,
                    // so callers going through MeetingManagerChannel reach this channel by the
                    // time Connected is raised.
                    _MeetingManagerFacade.MeetingManagerChannel = _MeetingManagerChannel;
                    string siteId = _MeetingManagerChannel.GetSiteID();
                    Log.InitializeSiteId(siteId);
                    // Set only after the site id has been read. If GetSiteID throws, the catch
                    // blocks see _connected still false, so nothing is logged, no Disconnected
                    // event is raised, and the whole connect path runs again on the next tick.
                    _connected = true;
                    ProcessItemEventArgs pe = new ProcessItemEventArgs(CONNECTED_EVENT);
                    Log.LogMessage("Audit", string.Format("[Connected] Connected to MeetingServer ({0}).", _meetingServerAddress));

                    if (EventManagerEvent != null)
                        EventManagerEvent(this, pe);
                }
            }
            catch (CommunicationException commEx)
            {
                forceReconnect = true;
                // Errors are logged only on the first failure after being connected. Repeated
                // failures during reconnect attempts stay out of the log.
                if (_connected)
                    Log.LogMessage("Error", string.Format("[ConnectionError] Communication exception was encountered when trying to probe the MeetingServer ({0}): {1}", _meetingServerAddress, commEx));
            }
            catch (TimeoutException timeoutEx)
            {
                forceReconnect = true;
                if (_connected)
                    Log.LogMessage("Error", string.Format("[ConnectionError] Timeout exception was encountered when trying to probe the MeetingServer ({0}): {1}", _meetingServerAddress, timeoutEx));
            }
            catch (Exception ex)
            {
                forceReconnect = true;
                if (_connected)
                    Log.LogMessage("Error", string.Format("[ConnectionError] Exception was encountered when trying to probe the MeetingServer ({0}): {1}", _meetingServerAddress, ex));
            }
            finally
            {
                // Disconnected is raised only on the change from connected to disconnected, so
                // subscribers get one event per loss and not one every 500 ms.
                if (forceReconnect && _connected)
                {
                    _connected = false;
                    ProcessItemEventArgs pe = new ProcessItemEventArgs(DISCONNECTED_EVENT);
                    Log.LogMessage("Audit", string.Format("[Disconnected] Disconnected from MeetingServer ({0}).", _meetingServerAddress));

                    if (EventManagerEvent != null)
                        EventManagerEvent(this, pe);
                }

                //restart the heartbeat interval back to reconnect interval
                if (_heartbeatTimer != null)
                {
                    _heartbeatTimer.Interval = HEARTBEAT_INTERVAL;
                    _heartbeatTimer.Start();
                }
            }
        }

        /// <summary>
        /// Method to handle proper resource deallocation for IClientChannel
        /// </summary>
        /// <param name="channel"></param>
        /// <param name="factory">The channel's factory, whose binding gives the close timeout.</param>
        private void disposeChannel(IClientChannel channel, ChannelFactory factory)
        {
            if (channel == null)
                return;

            try
            {
                // A faulted channel cannot be closed gracefully, so it is aborted instead. Close
                // may also throw, and every exception falls back to Abort.
                // The binding's close timeout is passed on: Mono's client does not read it itself and waits a
                // minute for an open duplex session to close.
                if (channel.State != CommunicationState.Faulted)
                    channel.Close(factory.Endpoint.Binding.CloseTimeout);
                else
                    channel.Abort();
            }
            catch (CommunicationException)
            {
                channel.Abort();
            }
            catch (TimeoutException)
            {
                channel.Abort();
            }
            catch (Exception)
            {
                channel.Abort();
            }
            finally
            {
                // Close (or Abort) has ended the channel; disposing it would close it again, which
                // under Mono waits out the close timeout once more and then throws.
                // This only clears the parameter. Callers set their own fields to null themselves.
                channel = null;
            }
        }
        
        /// <summary>
        /// Client events that are played in the event queue are processed here and distributed to subscribers (delegates)
        /// </summary>
        /// <param name="sender">The sender of the event.</param>
        /// <param name="e">Event data.</param>
        private void EventQueue_OnItemProcessing(object sender, ProcessItemEventArgs e)
        {
            // A null argument is dropped and never forwarded to subscribers.
            if (e != null)
            {
                if (EventManagerEvent != null)
                {
                    EventManagerEvent(this, e);
                }
            }
        }

        #region IDisposable Members

        /// <summary>
        /// Default Destructor implementation that calls the Dispose interface.
        /// </summary>
        ~CommManager() 
        {
            Dispose();
        }

        /// <summary>
        /// Publicly shared dispose method used to handle the tearing down the CommManager.
        /// </summary>
        public void Dispose() 
        {
            // The timer is stopped and unhooked before the channels are torn down, so no further
            // tick starts rebuilding them.
            if (_heartbeatTimer != null)
            {
                _heartbeatTimer.Stop();
                _heartbeatTimer.Elapsed -= new ElapsedEventHandler(_heartbeatTimer_Elapsed);
                _heartbeatTimer.Dispose();
                _heartbeatTimer = null;
            }

            if (_eventClient != null)
            {
                _eventClient.Dispose();
            }
            
            disposeChannel((IClientChannel)_eventChannel, _eventChannelFactory);
            _eventChannel = null;
            
            disposeChannel((IClientChannel)_MeetingManagerChannel, _meetingChannelFactory);
            _MeetingManagerChannel = null;

            if (_eventChannelFactory != null) 
            {
                try
                {
                    // Factories follow the same pattern as channels: close when possible,
                    // otherwise abort.
                    if (_eventChannelFactory.State != CommunicationState.Faulted)
                        _eventChannelFactory.Close();
                    else
                        _eventChannelFactory.Abort();
                }
                catch (Exception)
                {
                    _eventChannelFactory.Abort();
                }
                finally
                {
                    // Close (or Abort) has ended the factory; disposing it would close it again,
                    // which Mono refuses.
                    _eventChannelFactory = null;
                }
            }

            if (_meetingChannelFactory != null)
            {
                try
                {
                    if (_meetingChannelFactory.State != CommunicationState.Faulted)
                        _meetingChannelFactory.Close();
                    else
                        _meetingChannelFactory.Abort();
                }
                catch (Exception)
                {
                    _meetingChannelFactory.Abort();
                }
                finally
                {
                    // Close (or Abort) has ended the factory; disposing it would close it again,
                    // which Mono refuses.
                    _meetingChannelFactory = null;
                }
            }
        }

        #endregion
    }
}
