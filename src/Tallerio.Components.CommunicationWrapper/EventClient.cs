/*
 * Passes each event name received through EventNotification into a string queue, and that queue's
 * worker thread hands it to the handler given to the constructor. The handler is attached before
 * Start, so no queued item is processed without it.
 */
using Tallerio.MeetingServer.ServiceInterfaces;
using System;
using System.ServiceModel;

namespace Tallerio.Components.CommunicationWrapper
{
    public class EventClient : IEventClient, IDisposable
    {
        private EventQueueManager<string> m_eventQueueManager;

        public EventClient(EventHandler<ProcessItemEventArgs> eventHandler)
        {
            m_eventQueueManager = new EventQueueManager<string>();
            m_eventQueueManager.OnItemProcessing += eventHandler;
            m_eventQueueManager.Start();
        }

        public void EventNotification(string eventName)
        {
            if (m_eventQueueManager != null)
                m_eventQueueManager.Enqueue(eventName);
        }

        public void Dispose()
        {
            if (m_eventQueueManager != null)
            {
                m_eventQueueManager.Dispose();
            }
            // Left null so that later EventNotification calls skip the disposed queue and drop
            // their event.
            m_eventQueueManager = null;
        }
    }
}
