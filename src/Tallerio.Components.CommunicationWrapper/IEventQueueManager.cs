/*
 * Contract for a startable, stoppable queue of reference-type items with an item-processing event.
 */
using System;

namespace Tallerio.Components.CommunicationWrapper
{
    public interface IEventQueueManager<T> where T : class
    {
        event EventHandler<ProcessItemEventArgs> OnItemProcessing;
        void Start();
        void Stop();
        void Enqueue(T item);
    }
}
