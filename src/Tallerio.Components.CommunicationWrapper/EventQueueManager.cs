/*
 * Runs a producer/consumer queue with a single background worker thread. Enqueue adds items under
 * a lock and sets a signal. The worker waits on that signal, then delivers one item per loop by
 * raising OnItemProcessing. Start must run before Enqueue, because the queue exists only between
 * Start and Stop. Stop ends the loop, wakes the worker and discards any items not yet delivered.
 */
using System;
using System.Collections.Generic;
using System.Threading;

namespace Tallerio.Components.CommunicationWrapper
{
    public class EventQueueManager<T> : IEventQueueManager<T>, IDisposable where T : class
    {
        /// <summary>
        /// Bounds each idle wait, so the loop rechecks m_isRunning at least once a second even
        /// without a signal.
        /// </summary>
        static readonly TimeSpan TIME_INTERVAL = TimeSpan.FromSeconds(1);

        Queue<T> m_queue;
        Thread m_thread;
        readonly object m_lock = new object();

        bool m_isRunning = false;
        /// <summary>
        /// Set by Enqueue and Stop to wake the worker early; the worker resets it after each wait.
        /// </summary>
        readonly ManualResetEvent m_signal = new ManualResetEvent(false);

        public event EventHandler<ProcessItemEventArgs> OnItemProcessing;

        public EventQueueManager()
        {
            // A background thread: a queue that is never stopped (its CommManager not disposed, or
            // not made because its endpoint configuration is missing) does not keep the process alive.
            m_thread = new Thread(OnRun) { IsBackground = true };
        }

        public void Start()
        {
            m_queue = new Queue<T>();
            m_thread.Start();
        }

        public void Stop()
        {
            if (null != m_thread)
            {
                m_isRunning = false;
                m_signal.Set();
            
                try
                {
                    // Waits at most one second, so a handler still running can outlast Stop.
                    m_thread.Join(1000);
                }
                catch
                {
                }
                m_thread = null;
            }

            lock (m_lock)
            {
                if (null != m_queue)
                {
                    // Items that are still queued are dropped, not delivered.
                    m_queue.Clear();
                    m_queue = null;
                }
            }
        }

        public void Enqueue(T item)
        {
            lock (m_lock)
            {
                if (null != m_queue)
                {
                    m_queue.Enqueue(item);
                    m_signal.Set();
                }
                else
                {
                    throw new Exception("Queue Thread was not started.");
                }
            }
        }

        private void Process()
        {
            T item;
            lock (m_lock)
            {
                // Only the dequeue holds the lock; the handler runs outside it, so Enqueue is not
                // blocked while a handler runs.
                item = m_queue.Dequeue();
            }
            try
            {
                // Any handler exception is swallowed so the worker loop keeps running.
                if (null != OnItemProcessing)
                {
                    OnItemProcessing(this, new ProcessItemEventArgs(item));
                }
            }
            catch
            {
            }
        }

        private void OnRun()
        {
            try
            {
                m_isRunning = true;
                while (m_isRunning)
                {
                    if (0 == m_queue.Count)
                    {
                        m_signal.WaitOne(TIME_INTERVAL, false);
                        // For example, Enqueue sets the signal, the wait returns at once, and the
                        // reset clears it. The next check then sees one item and processes it
                        // without waiting again.
                        m_signal.Reset();
                    }

                    if (m_isRunning && 0 < m_queue.Count)
                    {
                        Process();
                    }
                }
            }
            catch
            {
            }
        }

        #region IDisposable Members

        public void Dispose()
        {
            Stop();
            // Closed only after Stop, once the worker has been told to leave its wait.
            m_signal.Close();
        }

        #endregion
    }
}
