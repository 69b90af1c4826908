/*
 * Contract for a component exposing a client identifier, a meeting-manager channel with its
 * endpoint, and an event carrying processed items.
 */
using Tallerio.MeetingServer.ServiceInterfaces;
using System;
using System.ServiceModel.Description;

namespace Tallerio.Components.CommunicationWrapper
{
    public interface ICommManager
    {
        string ClientId { get; }
        IMeetingManager MeetingManagerChannel { get; }
        event System.EventHandler<ProcessItemEventArgs> EventManagerEvent;
        ServiceEndpoint GetMeetingManagerEndpoint();
    }
}
