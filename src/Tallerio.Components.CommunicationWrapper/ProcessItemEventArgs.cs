/*
 * Event data wrapping one untyped item, fixed at construction; handlers must cast Item to the type
 * they expect.
 */
using System;

namespace Tallerio.Components.CommunicationWrapper
{
    public class ProcessItemEventArgs : System.EventArgs
    {
        private readonly Object m_item;

        public ProcessItemEventArgs(Object item)
        {
            this.m_item = item;
        }

        public Object Item
        {
            get { return m_item; }
        }
    }
}
