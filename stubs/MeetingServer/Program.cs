// Stand-in for the meeting server that 002's CommManager (the WCF client: heartbeat, reconnect, events) talks to:
// net.tcp on 127.0.0.1:6969 (the port CommManager names), security None, the contracts of 015:
//   net.tcp://127.0.0.1:6969/Event     IEventServer: RegisterClient (gives the events this server raises),
//                                      SubscribeToEvents, Heartbeat; events go back through IEventClient
//   net.tcp://127.0.0.1:6969/Service   IMeetingManager, the operations CommManager and its callers use: ProbeChannel,
//                                      GetSiteID, GetAgenda (the agenda XML file given), StartMeeting and StopMeeting
//                                      (each raises its event to the subscribers), GetMeetingState; others are refused
//                                      (ActionNotSupported)
// Usage: mono MeetingServer.exe AGENDA.xml [SITE-ID]   (Enter or end of input stops it)
using System;
using System.Collections.Generic;
using System.Linq;
using System.ServiceModel;
using System.Xml.Linq;
using Tallerio.MeetingServer.ServiceInterfaces;

namespace MeetingServer
{
    /// <summary>The operations of 015's IMeetingManager that this stand-in serves (the same contract name, so the
    /// same actions).</summary>
    [ServiceContract(Name = "IMeetingManager")]
    public interface IMeetingManagerServed
    {
        [OperationContract] bool ProbeChannel();
        [OperationContract] string GetSiteID();
        [OperationContract] XElement GetAgenda();
        [OperationContract] void StartMeeting();
        [OperationContract] void StopMeeting();
        [OperationContract] int GetMeetingState();
    }

    [ServiceBehavior(InstanceContextMode = InstanceContextMode.Single, ConcurrencyMode = ConcurrencyMode.Multiple)]
    public class Server : IMeetingManagerServed, IEventServer
    {
        public const string MeetingStarted = "MeetingStarted", MeetingStopped = "MeetingStopped";
        private readonly string _agendaFile, _siteId;
        private readonly Dictionary<string, KeyValuePair<IEventClient, HashSet<string>>> _clients = new Dictionary<string, KeyValuePair<IEventClient, HashSet<string>>>();
        private int _state; // 0 stopped, 1 started

        public Server(string agendaFile, string siteId) { _agendaFile = agendaFile; _siteId = siteId; }

        public bool ProbeChannel() { return true; }
        public string GetSiteID() { return _siteId; }
        public XElement GetAgenda() { return XElement.Load(_agendaFile); }
        public void StartMeeting() { _state = 1; ReportEvent(MeetingStarted); }
        public void StopMeeting() { _state = 0; ReportEvent(MeetingStopped); }
        public int GetMeetingState() { return _state; }

        public List<string> RegisterClient(string id)
        {
            lock (_clients) _clients[id] = new KeyValuePair<IEventClient, HashSet<string>>(OperationContext.Current.GetCallbackChannel<IEventClient>(), new HashSet<string>());
            Console.WriteLine("client " + id + " registered");
            return new List<string> { MeetingStarted, MeetingStopped };
        }

        public int SubscribeToEvents(string id, List<string> events)
        {
            lock (_clients)
            {
                KeyValuePair<IEventClient, HashSet<string>> c;
                if (!_clients.TryGetValue(id, out c)) throw new FaultException("Client " + id + " is not registered.");
                c.Value.UnionWith(events ?? new List<string>());
                return c.Value.Count;
            }
        }

        public bool Heartbeat(ClientContext context)
        {
            lock (_clients) return context != null && _clients.ContainsKey(context.ClientId);
        }

        /// <summary>Sends the event to the clients subscribed to it; a client that can't be reached is dropped.</summary>
        public void ReportEvent(string eventName)
        {
            List<KeyValuePair<string, IEventClient>> to;
            lock (_clients) to = _clients.Where(c => c.Value.Value.Contains(eventName)).Select(c => new KeyValuePair<string, IEventClient>(c.Key, c.Value.Key)).ToList();
            foreach (var c in to)
            {
                try { c.Value.EventNotification(eventName); }
                catch (Exception) { lock (_clients) _clients.Remove(c.Key); }
            }
        }

        public List<string> GetActiveClientsForUserLogin()
        {
            lock (_clients) return _clients.Keys.ToList();
        }

        public static void Main(string[] args)
        {
            if (args.Length < 1) { Console.Error.WriteLine("Usage: MeetingServer AGENDA.xml [SITE-ID]"); Environment.Exit(2); }
            XElement.Load(args[0]);
            var server = new Server(args[0], args.Length > 1 ? args[1] : Environment.MachineName);
            var binding = new NetTcpBinding(SecurityMode.None);
            var host = new ServiceHost(server, new Uri("net.tcp://127.0.0.1:6969/"));
            host.AddServiceEndpoint(typeof(IMeetingManagerServed), binding, "Service");
            host.AddServiceEndpoint(typeof(IEventServer), binding, "Event");
            host.Open();
            Console.WriteLine("MeetingServer listening on net.tcp://127.0.0.1:6969 (Service, Event)");
            Console.ReadLine();
            host.Close();
        }
    }
}
