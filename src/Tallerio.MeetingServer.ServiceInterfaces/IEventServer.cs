/*
 * Defines a duplex WCF contract. Clients register, subscribe to named events and send heartbeats.
 * The server pushes back only the event name through the one-way callback.
 */
using System.Collections.Generic;
using System.ServiceModel;
using System;

namespace Tallerio.MeetingServer.ServiceInterfaces
{
	[ServiceContract]
	public interface IEventClient
	{
		[OperationContract(IsOneWay = true)]
		void EventNotification(string eventName);
	}

	[ServiceContract(CallbackContract = typeof(IEventClient))]
	public interface IEventServer
	{
		[OperationContract]
		List<String> RegisterClient(string id);

		[OperationContract]
		int SubscribeToEvents(string id, List<string> events);

		[OperationContract]
		bool Heartbeat(ClientContext context);

		/// <summary>
		/// These two members have no OperationContract, so WCF does not expose them to clients.
		/// </summary>
		void ReportEvent(string eventName);
        List<String> GetActiveClientsForUserLogin();
	}
}
