/*
 * Connects .NET event subscriptions to a COM connection point on the container object given to the
 * constructor. Each add_ method creates a _DFoxitPDFSDKEvents_SinkHelper, advises it on the
 * connection point, fills one delegate slot on it and appends it to a shared list. Each remove_
 * method finds the first helper whose slot for that event holds an equal delegate, unadvises its
 * cookie and drops it. All 60 event pairs share one connection point and one list, and Init
 * creates both lazily on the first add. When the last helper of any kind is removed, the
 * connection point is released and both fields are nulled, so the next add starts over through
 * Init. Every add and remove runs under lock(this), and Dispose passes teardown to Cleanup.
 */
namespace FoxitPDFSDKProLib
{
    internal sealed partial class _DFoxitPDFSDKEvents_EventProvider :
        _DFoxitPDFSDKEvents_Event,
        System.IDisposable
    {
        /// <summary>
        /// Container set by the constructor. Init asks it for the connection point, and a later
        /// Init after a full release asks it again, so it stays set for the provider's lifetime.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// One entry per active subscription, for every event kind together, in the order the adds
        /// ran. It is null before the first add and again after the last remove releases the
        /// connection point, and every remove_ method checks for that null first.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// The single connection point that every helper is advised on. Being null is the signal
        /// that makes each add_ method call Init, and removing the last helper resets it to null
        /// after releasing it.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        /// <summary>
        /// Looks up the connection point and starts an empty helper list. Callers run it only while
        /// m_ConnectionPoint is null, so an existing list is never replaced while it still holds
        /// advised helpers.
        /// </summary>
        private void Init()
        {
            // Stays null unless FindConnectionPoint succeeds, and only then is it copied into the
            // field.
            System.Runtime.InteropServices.ComTypes.IConnectionPoint pCP = null;
            // These 16 bytes form the interface id passed to FindConnectionPoint. It must match
            // the outgoing interface the container exposes, or the lookup fails and no event can
            // be subscribed.
            System.Guid g = new System.Guid(new byte[]
			{
				0xa3,0x2,0x74,0xf2,0x26,0xd1,0xaf,0x43,0xa9,0x5a,0xb2,0xab,0x8,0xe5,0x3e,0xcf
			});
            // With the ComTypes signature, a failing HRESULT comes back as an exception. In that
            // case neither field below is assigned, and the next add tries Init again.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref g, out pCP);
            // Assigned before the list is created. If the list allocation failed, a later add
            // would skip Init and find the list still null.
            this.m_ConnectionPoint = pCP;
            // A fresh list is made every time Init runs, which is right after the connection point
            // was obtained, so the list and connection point are always set together.
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        /// <summary>
        /// Each subscription gets its own helper and its own Advise cookie, even when other
        /// handlers are already attached to this or any other event. Only the BeforeDraw slot on
        /// the new helper is filled, and its other delegate slots keep their default null.
        /// </summary>
        public void add_BeforeDraw(_DFoxitPDFSDKEvents_BeforeDrawEventHandler handler)
        {
            // lock(this) makes the null check, Init, Advise and list append one step as seen by
            // any other add_ or remove_ call on this provider, so two first subscribers cannot
            // both run Init.
            lock (this)
            {
                // A null connection point means either nothing has ever been subscribed or the
                // last helper was removed and released. In both cases Init has to look it up
                // again.
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                // A new helper per call means the same handler added twice yields two helpers with
                // two cookies, and removing it takes two remove_BeforeDraw calls.
                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                // If Advise throws, the helper never reaches the list and the lock is left by the
                // lock statement, so the list only ever holds helpers that were advised.
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                // The cookie is kept on the helper because Unadvise in the matching remove_ method
                // needs exactly this value to detach this one sink.
                sinkHelper.m_dwCookie = cookie;
                // The slot is filled after Advise returns. A helper whose slot is still null is
                // never matched by remove_BeforeDraw.
                sinkHelper.m_BeforeDrawDelegate = handler;
                // Appending keeps insertion order, so remove_BeforeDraw, scanning from index 0,
                // always finds the oldest matching subscription first.
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Detaches one BeforeDraw subscription: the first helper whose BeforeDraw slot equals the
        /// handler. A handler never added, or already removed, falls through the loop and nothing
        /// changes. Delegate equality compares method and target, so a new delegate built from the
        /// same method on the same object matches.
        /// </summary>
        public void remove_BeforeDraw(_DFoxitPDFSDKEvents_BeforeDrawEventHandler handler)
        {
            lock (this)
            {
                // The list is null before any add and after the last remove released the
                // connection point, so removing then returns quietly instead of dereferencing
                // null.
                if (this.m_aEventSinkHelpers == null)
                    return;

                // The count is read once, before anything is removed. It serves both as the loop
                // bound and, in the release check, as the number of helpers that existed before
                // this removal.
                int cnt = this.m_aEventSinkHelpers.Count;
                // A linear scan over every helper of every event kind, not just BeforeDraw ones,
                // so its cost grows with the total number of subscriptions.
                for (int i = 0; i < cnt; i++)
                {
                    // The cast holds because the add_ methods are the only code here that puts
                    // items into this list, and they add only sink helpers.
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    // Only the BeforeDraw slot is compared. A helper made by a different add_
                    // method has null here and is skipped, so handlers of other events are never
                    // detached by this call.
                    if (sinkHelper.m_BeforeDrawDelegate != null && sinkHelper.m_BeforeDrawDelegate.Equals(handler))
                    {
                        // RemoveAt runs before Unadvise. If Unadvise throws, the helper is already
                        // out of the list and the connection point is not released.
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        // Uses the cookie saved at add time, so only this helper's connection is
                        // dropped and the other sinks on the same connection point stay attached.
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // cnt is the count before removal, so 1 means the list is now empty.
                        // Example: helpers for BeforeDraw and AfterDraw give cnt 2 here and keep
                        // the connection point. Removing the AfterDraw one afterwards sees cnt 1
                        // and releases it.
                        if (cnt == 1)
                        {
                            // Drops the runtime callable wrapper's reference once no sink needs
                            // the connection point any more.
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            // Nulling the field makes the next add_ call run Init instead of using
                            // a released wrapper.
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        // The break is needed because cnt is stale after RemoveAt. Going on would
                        // shift indexes and could read past the end, and it also ensures at most
                        // one subscription is removed per call.
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Same lazy-setup flow as BeforeDraw, but the new helper carries the handler in its
        /// AfterDraw slot. One AfterDraw and one BeforeDraw subscription therefore need two list
        /// entries and two cookies on the shared connection point.
        /// </summary>
        public void add_AfterDraw(_DFoxitPDFSDKEvents_AfterDrawEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                // One helper per subscription keeps every cookie distinct, so unadvising one
                // AfterDraw handler cannot detach another.
                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_AfterDrawDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Looks only at AfterDraw slots. With three helpers in order BeforeDraw, AfterDraw,
        /// AfterDraw and the same handler in both AfterDraw slots, the scan stops at index 1, and
        /// the entry at index 2 stays advised until a second call.
        /// </summary>
        public void remove_AfterDraw(_DFoxitPDFSDKEvents_AfterDrawEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_AfterDrawDelegate != null && sinkHelper.m_AfterDrawDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // The release happens only when this was the only helper of any kind.
                        // Removing the last AfterDraw handler while BeforeDraw handlers remain
                        // keeps the connection point alive.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// The OnZoomChange slot is filled only after Advise has handed back the cookie, so a
        /// helper in the list always has both the cookie and the delegate set.
        /// </summary>
        public void add_OnZoomChange(_DFoxitPDFSDKEvents_OnZoomChangeEventHandler handler)
        {
            lock (this)
            {
                // The null check runs under the lock, so a concurrent remove cannot release the
                // connection point between this check and the Advise below.
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnZoomChangeDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Removes the oldest OnZoomChange helper holding an equal delegate. Passing a handler that
        /// was never added leaves the list, the cookies and the connection point untouched.
        /// </summary>
        public void remove_OnZoomChange(_DFoxitPDFSDKEvents_OnZoomChangeEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnZoomChangeDelegate != null && sinkHelper.m_OnZoomChangeDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // Example: a single OnZoomChange subscriber gives cnt 1, so after Unadvise
                        // the connection point is released and both fields become null, and a
                        // later add_OnZoomChange runs Init again.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Every add, for any event, goes through the same connection point. The first
        /// add_OnPageChange on a fresh provider pays for Init, and later ones only Advise.
        /// </summary>
        public void add_OnPageChange(_DFoxitPDFSDKEvents_OnPageChangeEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                // Advise may throw, for example when the source refuses the sink, and then nothing
                // is appended and no cookie is kept.
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnPageChangeDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Matches on the OnPageChange slot with Delegate.Equals. A handler built as a lambda at
        /// each call site is a different delegate each time and is not matched.
        /// </summary>
        public void remove_OnPageChange(_DFoxitPDFSDKEvents_OnPageChangeEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnPageChangeDelegate != null && sinkHelper.m_OnPageChangeDelegate.Equals(handler))
                    {
                        // Taking the helper out of the list first means that, even if Unadvise
                        // fails, this subscription will not be found again by a later remove.
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Registers an OnOpenPassword handler through its own advised helper. Adding the same
        /// handler again stacks a second helper, so the sink is advised twice.
        /// </summary>
        public void add_OnOpenPassword(_DFoxitPDFSDKEvents_OnOpenPasswordEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // The slot is filled on this fresh helper. The helper is not shared with other
                // events, so the other slots on it stay unused.
                sinkHelper.m_OnOpenPasswordDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Detaches one OnOpenPassword subscription. If the list is null because everything was
        /// already released, the early return prevents a null dereference and nothing else happens.
        /// </summary>
        public void remove_OnOpenPassword(_DFoxitPDFSDKEvents_OnOpenPasswordEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnOpenPasswordDelegate != null && sinkHelper.m_OnOpenPasswordDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // Using the pre-removal count is deliberate: after RemoveAt the list is
                        // already one shorter, so testing for 1 means exactly "no helpers left".
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes to OnHyperLink. The lazy Init here means a provider that never gets a handler
        /// never queries the container for its connection point.
        /// </summary>
        public void add_OnHyperLink(_DFoxitPDFSDKEvents_OnHyperLinkEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                // Advise fills cookie through the out parameter. Starting it at 0 only satisfies
                // definite assignment before the call.
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnHyperLinkDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Scans all helpers oldest first for an equal OnHyperLink slot. Other events' helpers have
        /// null in this slot and fail the first half of the test, so Equals is never called on
        /// them.
        /// </summary>
        public void remove_OnHyperLink(_DFoxitPDFSDKEvents_OnHyperLinkEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnHyperLinkDelegate != null && sinkHelper.m_OnHyperLinkDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // When the connection point is released here, the list is nulled as well,
                        // which keeps the rule that both fields are null or both are set.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Attaches an OnSearchProgress handler. The work runs under the same lock as every other
        /// add and remove, so the list never sees two changes at once.
        /// </summary>
        public void add_OnSearchProgress(_DFoxitPDFSDKEvents_OnSearchProgressEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Only the OnSearchProgress slot is set. remove_OnSearchProgress relies on this
                // slot alone to recognise the helper.
                sinkHelper.m_OnSearchProgressDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Removes at most one OnSearchProgress subscription per call. Example: two adds of handler
        /// H give two helpers, and one call leaves the newer one advised.
        /// </summary>
        public void remove_OnSearchProgress(_DFoxitPDFSDKEvents_OnSearchProgressEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnSearchProgressDelegate != null && sinkHelper.m_OnSearchProgressDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        // Unadvise detaches this helper's own connection, and the helpers still in
                        // the list keep their cookies and stay advised.
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes to OnOpenDocument with a dedicated helper and cookie. If this is the first
        /// subscription since construction or since a full release, Init runs first.
        /// </summary>
        public void add_OnOpenDocument(_DFoxitPDFSDKEvents_OnOpenDocumentEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Setting the slot before appending means any helper found by the remove scan
                // already has its delegate in place.
                sinkHelper.m_OnOpenDocumentDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Finds the first helper whose OnOpenDocument slot equals the handler. Removing a handler
        /// that belongs to another provider instance never matches, because each provider has its
        /// own list.
        /// </summary>
        public void remove_OnOpenDocument(_DFoxitPDFSDKEvents_OnOpenDocumentEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnOpenDocumentDelegate != null && sinkHelper.m_OnOpenDocumentDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // Release is tied to the whole list reaching zero, not to the
                        // OnOpenDocument count, because all events share this connection point.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Registers a CustomFileGetSize handler. Its helper joins the same list as every other
        /// event's helpers, which is why one list entry exists per subscription rather than per
        /// event.
        /// </summary>
        public void add_CustomFileGetSize(_DFoxitPDFSDKEvents_CustomFileGetSizeEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                // The connection point was either just created by Init or kept from earlier adds,
                // and it is never null at this point while the lock is held.
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_CustomFileGetSizeDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Detaches the first CustomFileGetSize subscription with an equal delegate. When nothing
        /// matches, the loop runs to cnt and the method returns with the state unchanged.
        /// </summary>
        public void remove_CustomFileGetSize(_DFoxitPDFSDKEvents_CustomFileGetSizeEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_CustomFileGetSizeDelegate != null && sinkHelper.m_CustomFileGetSizeDelegate.Equals(handler))
                    {
                        // After RemoveAt the items behind index i move down by one. The break that
                        // follows stops the loop from using those shifted indexes.
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes to CustomFileGetBlock. Example: with 4 helpers already listed, this call
        /// appends a fifth at index 4 with its own new cookie.
        /// </summary>
        public void add_CustomFileGetBlock(_DFoxitPDFSDKEvents_CustomFileGetBlockEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // The delegate is stored in the CustomFileGetBlock slot only, and the other slots
                // of this helper stay null.
                sinkHelper.m_CustomFileGetBlockDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Removes one CustomFileGetBlock subscription, oldest first. The null-list guard makes
        /// calling it on a provider that never subscribed a harmless no-op.
        /// </summary>
        public void remove_CustomFileGetBlock(_DFoxitPDFSDKEvents_CustomFileGetBlockEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_CustomFileGetBlockDelegate != null && sinkHelper.m_CustomFileGetBlockDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // Example: if this was the only helper left, cnt is 1, and the provider
                        // returns to its initial state with a null connection point and a null
                        // list.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Adds an OnContextMenuIndex handler through a new advised helper. Because the list spans
        /// all events, the helper's position reflects global add order, not per-event order.
        /// </summary>
        public void add_OnContextMenuIndex(_DFoxitPDFSDKEvents_OnContextMenuIndexEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                // If the source rejects the Advise, the exception escapes from this add accessor
                // and no partial subscription remains in the list.
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnContextMenuIndexDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// The scan stops at the first helper whose OnContextMenuIndex slot equals the handler. The
        /// break makes the stale count harmless after RemoveAt.
        /// </summary>
        public void remove_OnContextMenuIndex(_DFoxitPDFSDKEvents_OnContextMenuIndexEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnContextMenuIndexDelegate != null && sinkHelper.m_OnContextMenuIndexDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // A count above 1 means other helpers, of this or other events, still
                        // depend on the connection point, so it is kept.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes to OnDocumentChange. Each call advises a fresh sink, so the number of advised
        /// sinks always equals the list count.
        /// </summary>
        public void add_OnDocumentChange(_DFoxitPDFSDKEvents_OnDocumentChangeEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                // The returned cookie is unique to this advise and is the only handle later used
                // to detach it.
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnDocumentChangeDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Looks for an equal delegate in the OnDocumentChange slot only. A matching delegate
        /// stored by another event's add is in a different slot and is not considered.
        /// </summary>
        public void remove_OnDocumentChange(_DFoxitPDFSDKEvents_OnDocumentChangeEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnDocumentChangeDelegate != null && sinkHelper.m_OnDocumentChangeDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        // Unadvise runs with the lock held, so no add can advise a new sink
                        // between the list removal and this detach.
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Registers an OnClick handler. The OnClick slot is separate from the OnDbClick,
        /// OnRButtonClick, OnDbClickEx and OnRButtonClickEx slots, and each pairs only with its own
        /// remove method.
        /// </summary>
        public void add_OnClick(_DFoxitPDFSDKEvents_OnClickEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Storing the handler after Advise keeps the cookie and the delegate together on
                // one helper, which is what remove_OnClick depends on.
                sinkHelper.m_OnClickDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Removes the oldest OnClick helper with an equal delegate. Example: helpers OnClick(H) at
        /// index 0 and OnClick(H) at index 3 lose index 0 first.
        /// </summary>
        public void remove_OnClick(_DFoxitPDFSDKEvents_OnClickEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnClickDelegate != null && sinkHelper.m_OnClickDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // Release depends on the list becoming empty. With one OnClick helper and
                        // one OnDbClick helper, removing the OnClick handler sees cnt 2 and keeps
                        // the connection point.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes to OnDbClick with its own helper and cookie. The lock makes the lazy Init and
        /// the append appear atomic to other adds and removes.
        /// </summary>
        public void add_OnDbClick(_DFoxitPDFSDKEvents_OnDbClickEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Only the OnDbClick slot receives the handler, and remove_OnDbClick compares only
                // this slot.
                sinkHelper.m_OnDbClickDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Detaches one OnDbClick subscription. remove_OnDbClickEx cannot remove it, because that
        /// method reads a different slot.
        /// </summary>
        public void remove_OnDbClick(_DFoxitPDFSDKEvents_OnDbClickEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnDbClickDelegate != null && sinkHelper.m_OnDbClickDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // Example: a single OnDbClick helper gives cnt 1, so after Unadvise the
                        // wrapper is released and both shared fields are set to null.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Registers an OnRButtonClick handler. Repeated adds of the same handler each advise
        /// another sink, and each needs its own remove call.
        /// </summary>
        public void add_OnRButtonClick(_DFoxitPDFSDKEvents_OnRButtonClickEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                // Advise is called with the helper before it is listed, so a failure leaves no
                // entry in the list without a cookie.
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnRButtonClickDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Finds and removes the first helper whose OnRButtonClick slot equals the handler. A null
        /// handler never matches because Equals with null returns false.
        /// </summary>
        public void remove_OnRButtonClick(_DFoxitPDFSDKEvents_OnRButtonClickEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnRButtonClickDelegate != null && sinkHelper.m_OnRButtonClickDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // cnt was read before RemoveAt, so the value 1 identifies this as the
                        // final subscription across every event kind.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes to OnCloseDocument. After a full release, this add brings the provider back
        /// through Init before advising.
        /// </summary>
        public void add_OnCloseDocument(_DFoxitPDFSDKEvents_OnCloseDocumentEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // The delegate sits in the OnCloseDocument slot and nowhere else on this helper.
                sinkHelper.m_OnCloseDocumentDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Removes at most one OnCloseDocument subscription. The early return covers the released
        /// state, in which there is nothing to unadvise.
        /// </summary>
        public void remove_OnCloseDocument(_DFoxitPDFSDKEvents_OnCloseDocumentEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnCloseDocumentDelegate != null && sinkHelper.m_OnCloseDocumentDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        // Detaching by cookie leaves the other sinks on the shared connection
                        // point in place.
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Adds an OnOpenFile handler through a dedicated helper that gets its own cookie from the
        /// shared connection point.
        /// </summary>
        public void add_OnOpenFile(_DFoxitPDFSDKEvents_OnOpenFileEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // The helper is only reachable by remove_OnOpenFile through this slot.
                sinkHelper.m_OnOpenFileDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Finds the oldest OnOpenFile helper with an equal delegate and detaches it. A handler
        /// that was never added leaves everything as it was.
        /// </summary>
        public void remove_OnOpenFile(_DFoxitPDFSDKEvents_OnOpenFileEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnOpenFileDelegate != null && sinkHelper.m_OnOpenFileDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // Release happens only when this removal empties the list. For example,
                        // cnt 3 here leaves 2 helpers and a live connection point.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes to OnDownLoadFinish, calling Init first when no connection point is held.
        /// </summary>
        public void add_OnDownLoadFinish(_DFoxitPDFSDKEvents_OnDownLoadFinishEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                // The cookie comes back through the out parameter and identifies this sink for the
                // later Unadvise.
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                sinkHelper.m_OnDownLoadFinishDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Scans oldest first for an equal OnDownLoadFinish slot. One call removes one helper,
        /// because of the break after the match.
        /// </summary>
        public void remove_OnDownLoadFinish(_DFoxitPDFSDKEvents_OnDownLoadFinishEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnDownLoadFinishDelegate != null && sinkHelper.m_OnDownLoadFinishDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // The count tested is the count before removal, so 1 means the list just
                        // became empty.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Registers a FormFieldError handler. As with every add, a new helper per call means
        /// duplicates are kept, not merged.
        /// </summary>
        public void add_FormFieldError(_DFoxitPDFSDKEvents_FormFieldErrorEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Only the FormFieldError slot is set. The remove scan skips helpers whose slot
                // for this event is null.
                sinkHelper.m_FormFieldErrorDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Detaches one FormFieldError subscription by delegate equality. Calling it while the
        /// provider is released returns at once.
        /// </summary>
        public void remove_FormFieldError(_DFoxitPDFSDKEvents_FormFieldErrorEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_FormFieldErrorDelegate != null && sinkHelper.m_FormFieldErrorDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // A remaining helper for any other event keeps the count above 1 and the
                        // connection point alive.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes to OnFilePathInvalidate. Every add runs under the provider lock, so the order
        /// of list entries follows the order in which the adds took the lock.
        /// </summary>
        public void add_OnFilePathInvalidate(_DFoxitPDFSDKEvents_OnFilePathInvalidateEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // The handler lives only in the OnFilePathInvalidate slot of this new helper.
                sinkHelper.m_OnFilePathInvalidateDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Removes the first matching OnFilePathInvalidate helper. The list shrinks by exactly one
        /// on a match, and not at all otherwise.
        /// </summary>
        public void remove_OnFilePathInvalidate(_DFoxitPDFSDKEvents_OnFilePathInvalidateEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnFilePathInvalidateDelegate != null && sinkHelper.m_OnFilePathInvalidateDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        // RemoveAt precedes this Unadvise, so the list never keeps a helper whose
                        // cookie has already been detached.
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Adds an OnShowSavePrompt handler with its own advised helper. If Init throws because the
        /// lookup failed, nothing is subscribed and the fields stay null.
        /// </summary>
        public void add_OnShowSavePrompt(_DFoxitPDFSDKEvents_OnShowSavePromptEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // The slot is set after the cookie, so a listed helper always carries both.
                sinkHelper.m_OnShowSavePromptDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Detaches the oldest OnShowSavePrompt subscription with an equal delegate. The stale
        /// count is safe because the loop breaks right after the removal.
        /// </summary>
        public void remove_OnShowSavePrompt(_DFoxitPDFSDKEvents_OnShowSavePromptEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnShowSavePromptDelegate != null && sinkHelper.m_OnShowSavePromptDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // Example: with only this OnShowSavePrompt helper listed, cnt is 1, and
                        // the connection point is released after Unadvise.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes to OnErrorOccurred, spelled with a double r. OnErrorOccured, spelled with one
        /// r, is a separate event with its own slot, add method and remove method.
        /// </summary>
        public void add_OnErrorOccurred(_DFoxitPDFSDKEvents_OnErrorOccurredEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Only the OnErrorOccurred slot receives the handler. A handler for OnErrorOccured
                // is kept in a different slot.
                sinkHelper.m_OnErrorOccurredDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Looks only at the OnErrorOccurred slot, so it never detaches a helper that
        /// add_OnErrorOccured created.
        /// </summary>
        public void remove_OnErrorOccurred(_DFoxitPDFSDKEvents_OnErrorOccurredEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnErrorOccurredDelegate != null && sinkHelper.m_OnErrorOccurredDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // Release waits until no helper of any event remains, regardless of how
                        // many OnErrorOccurred handlers there were.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Registers an OnUploadFinish handler. The first add after construction or after a full
        /// release triggers Init.
        /// </summary>
        public void add_OnUploadFinish(_DFoxitPDFSDKEvents_OnUploadFinishEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // The OnUploadFinish slot is the only one set, and it is the key
                // remove_OnUploadFinish searches on.
                sinkHelper.m_OnUploadFinishDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Removes one OnUploadFinish subscription, oldest first. When the list is null there is
        /// nothing advised, so the early return is correct.
        /// </summary>
        public void remove_OnUploadFinish(_DFoxitPDFSDKEvents_OnUploadFinishEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnUploadFinishDelegate != null && sinkHelper.m_OnUploadFinishDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // cnt 1 here means this helper was the list's last entry, so the
                        // connection point has no sinks left and is released.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes to OnTextHyperLink, which is separate from OnHyperLink. Each has its own
        /// slot, and each remove method ignores the other's helpers.
        /// </summary>
        public void add_OnTextHyperLink(_DFoxitPDFSDKEvents_OnTextHyperLinkEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // The delegate goes into the OnTextHyperLink slot, which remove_OnHyperLink never
                // reads.
                sinkHelper.m_OnTextHyperLinkDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Detaches the first OnTextHyperLink helper with an equal delegate. OnHyperLink
        /// subscriptions are untouched even when the same method handles both.
        /// </summary>
        public void remove_OnTextHyperLink(_DFoxitPDFSDKEvents_OnTextHyperLinkEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnTextHyperLinkDelegate != null && sinkHelper.m_OnTextHyperLinkDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // Example: one OnTextHyperLink and one OnHyperLink helper give cnt 2 here,
                        // so only the cookie is detached and the connection point remains.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Adds an OnAddMenuItemAction handler through a fresh advised helper whose cookie is kept
        /// for the matching remove.
        /// </summary>
        public void add_OnAddMenuItemAction(_DFoxitPDFSDKEvents_OnAddMenuItemActionEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Only this slot is filled, and the helper is appended after it is set.
                sinkHelper.m_OnAddMenuItemActionDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Removes the oldest OnAddMenuItemAction subscription whose delegate equals the handler.
        /// No match leaves the state as it was.
        /// </summary>
        public void remove_OnAddMenuItemAction(_DFoxitPDFSDKEvents_OnAddMenuItemActionEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnAddMenuItemActionDelegate != null && sinkHelper.m_OnAddMenuItemActionDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // Releasing depends on the count before removal, which avoids a second
                        // Count read after RemoveAt.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes to OnExcuteMenuItem, a name used as it stands, with its own helper and cookie
        /// on the shared connection point.
        /// </summary>
        public void add_OnExcuteMenuItem(_DFoxitPDFSDKEvents_OnExcuteMenuItemEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // The handler sits in the OnExcuteMenuItem slot, and that slot is the only one
                // remove_OnExcuteMenuItem inspects.
                sinkHelper.m_OnExcuteMenuItemDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Detaches one OnExcuteMenuItem subscription. Two adds of the same handler need two calls
        /// to remove both.
        /// </summary>
        public void remove_OnExcuteMenuItem(_DFoxitPDFSDKEvents_OnExcuteMenuItemEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnExcuteMenuItemDelegate != null && sinkHelper.m_OnExcuteMenuItemDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // With other helpers still listed, cnt exceeds 1 and only this cookie is
                        // detached.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Registers an OnDoGoToRAction handler with the same lazy setup, per-call helper and list
        /// append as every other add.
        /// </summary>
        public void add_OnDoGoToRAction(_DFoxitPDFSDKEvents_OnDoGoToRActionEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // The slot is filled only after Advise succeeded, so a failed add leaves no
                // half-built helper.
                sinkHelper.m_OnDoGoToRActionDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Finds the first helper whose OnDoGoToRAction slot equals the handler and detaches it. A
        /// released provider returns early.
        /// </summary>
        public void remove_OnDoGoToRAction(_DFoxitPDFSDKEvents_OnDoGoToRActionEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnDoGoToRActionDelegate != null && sinkHelper.m_OnDoGoToRActionDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // Example: removing the sole OnDoGoToRAction subscription when it is the
                        // only helper releases the wrapper and nulls both fields.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes to OnErrorOccured, spelled with one r, which is separate from
        /// OnErrorOccurred. Its helper is matched only by remove_OnErrorOccured.
        /// </summary>
        public void add_OnErrorOccured(_DFoxitPDFSDKEvents_OnErrorOccuredEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Only the OnErrorOccured slot receives the handler.
                sinkHelper.m_OnErrorOccuredDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Compares the OnErrorOccured slot only. A handler added through add_OnErrorOccurred stays
        /// advised after this call.
        /// </summary>
        public void remove_OnErrorOccured(_DFoxitPDFSDKEvents_OnErrorOccuredEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnErrorOccuredDelegate != null && sinkHelper.m_OnErrorOccuredDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // The shared connection point survives while helpers for other events,
                        // including OnErrorOccurred, are still listed.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Adds an OnAnnotCreated handler. Each annotation event has its own slot, so one handler
        /// attached to several of them makes one helper per event.
        /// </summary>
        public void add_OnAnnotCreated(_DFoxitPDFSDKEvents_OnAnnotCreatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // The delegate is placed only in the OnAnnotCreated slot of this helper.
                sinkHelper.m_OnAnnotCreatedDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Removes the oldest OnAnnotCreated subscription with an equal delegate, leaving other
        /// annotation events' helpers in place.
        /// </summary>
        public void remove_OnAnnotCreated(_DFoxitPDFSDKEvents_OnAnnotCreatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnAnnotCreatedDelegate != null && sinkHelper.m_OnAnnotCreatedDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // Example: an OnAnnotCreated and an OnAnnotDeleted helper give cnt 2, so
                        // this removal keeps the connection point.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes to OnAnnotDeleted with a dedicated advised helper. Init runs only if no
        /// connection point is currently held.
        /// </summary>
        public void add_OnAnnotDeleted(_DFoxitPDFSDKEvents_OnAnnotDeletedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // The handler goes into the OnAnnotDeleted slot, which is the match key for its
                // remove method.
                sinkHelper.m_OnAnnotDeletedDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Detaches one OnAnnotDeleted subscription by delegate equality. No match means no
        /// Unadvise and no change.
        /// </summary>
        public void remove_OnAnnotDeleted(_DFoxitPDFSDKEvents_OnAnnotDeletedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnAnnotDeletedDelegate != null && sinkHelper.m_OnAnnotDeletedDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // After RemoveAt, cnt 1 means an empty list, so the connection point has
                        // no sinks left and is released.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Registers an OnAnnotModified handler. Adds for this event stack up, so each must be
        /// matched by a remove.
        /// </summary>
        public void add_OnAnnotModified(_DFoxitPDFSDKEvents_OnAnnotModifiedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Only this slot is set, so the helper is invisible to every other remove method.
                sinkHelper.m_OnAnnotModifiedDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Removes the oldest OnAnnotModified helper with an equal delegate. A released provider
        /// returns without scanning.
        /// </summary>
        public void remove_OnAnnotModified(_DFoxitPDFSDKEvents_OnAnnotModifiedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnAnnotModifiedDelegate != null && sinkHelper.m_OnAnnotModifiedDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // The connection point stays while any other helper is listed.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes to OnAnnotReplyCreated, which is separate from OnAnnotCreated. The two never
        /// share a helper or a slot.
        /// </summary>
        public void add_OnAnnotReplyCreated(_DFoxitPDFSDKEvents_OnAnnotReplyCreatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // The delegate is stored in the OnAnnotReplyCreated slot.
                sinkHelper.m_OnAnnotReplyCreatedDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Detaches the first OnAnnotReplyCreated subscription with an equal delegate.
        /// remove_OnAnnotCreated would not touch it.
        /// </summary>
        public void remove_OnAnnotReplyCreated(_DFoxitPDFSDKEvents_OnAnnotReplyCreatedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnAnnotReplyCreatedDelegate != null && sinkHelper.m_OnAnnotReplyCreatedDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // Example: if the list held only this helper, cnt is 1, and the provider
                        // goes back to needing Init.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Adds an OnAnnotReplyDeleted handler with its own cookie. If Advise throws, nothing is
        /// listed.
        /// </summary>
        public void add_OnAnnotReplyDeleted(_DFoxitPDFSDKEvents_OnAnnotReplyDeletedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Only the OnAnnotReplyDeleted slot is filled.
                sinkHelper.m_OnAnnotReplyDeletedDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Removes one OnAnnotReplyDeleted subscription, oldest first, and stops scanning once it
        /// finds one.
        /// </summary>
        public void remove_OnAnnotReplyDeleted(_DFoxitPDFSDKEvents_OnAnnotReplyDeletedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnAnnotReplyDeletedDelegate != null && sinkHelper.m_OnAnnotReplyDeletedDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // A cnt above 1 means helpers remain and the connection point stays
                        // advised for them.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes to OnAnnotReplyModified, appending one more helper to the shared list.
        /// </summary>
        public void add_OnAnnotReplyModified(_DFoxitPDFSDKEvents_OnAnnotReplyModifiedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // The handler is placed in the OnAnnotReplyModified slot, which its remove method
                // compares with Equals.
                sinkHelper.m_OnAnnotReplyModifiedDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Detaches the first OnAnnotReplyModified helper holding an equal delegate. A handler not
        /// present leaves the state unchanged.
        /// </summary>
        public void remove_OnAnnotReplyModified(_DFoxitPDFSDKEvents_OnAnnotReplyModifiedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnAnnotReplyModifiedDelegate != null && sinkHelper.m_OnAnnotReplyModifiedDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // Example: five listed helpers give cnt 5 here, so four remain and nothing
                        // is released.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Registers an OnAnnotLButtonDown handler. The matching up, double-click and right-button
        /// events each use their own slot.
        /// </summary>
        public void add_OnAnnotLButtonDown(_DFoxitPDFSDKEvents_OnAnnotLButtonDownEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Only the OnAnnotLButtonDown slot is set on this helper.
                sinkHelper.m_OnAnnotLButtonDownDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Removes the oldest OnAnnotLButtonDown subscription with an equal delegate.
        /// OnAnnotLButtonUp helpers are skipped because this slot is null on them.
        /// </summary>
        public void remove_OnAnnotLButtonDown(_DFoxitPDFSDKEvents_OnAnnotLButtonDownEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnAnnotLButtonDownDelegate != null && sinkHelper.m_OnAnnotLButtonDownDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // Release happens only when this was the last helper in the shared list.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes to OnAnnotPosChanged, which is separate from OnAnnotMoving, through its own
        /// advised helper.
        /// </summary>
        public void add_OnAnnotPosChanged(_DFoxitPDFSDKEvents_OnAnnotPosChangedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // The delegate goes into the OnAnnotPosChanged slot.
                sinkHelper.m_OnAnnotPosChangedDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Detaches one OnAnnotPosChanged subscription. Removing an OnAnnotMoving handler here has
        /// no effect because a different slot is compared.
        /// </summary>
        public void remove_OnAnnotPosChanged(_DFoxitPDFSDKEvents_OnAnnotPosChangedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnAnnotPosChangedDelegate != null && sinkHelper.m_OnAnnotPosChangedDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // Example: helpers for OnAnnotPosChanged and OnAnnotMoving give cnt 2, so
                        // the connection point remains after this one goes.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Adds an OnAnnotLButtonUp handler with its own helper and cookie on the shared connection
        /// point.
        /// </summary>
        public void add_OnAnnotLButtonUp(_DFoxitPDFSDKEvents_OnAnnotLButtonUpEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Only this slot holds the handler, and it is appended after being set.
                sinkHelper.m_OnAnnotLButtonUpDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Removes the first OnAnnotLButtonUp helper with an equal delegate and stops there.
        /// </summary>
        public void remove_OnAnnotLButtonUp(_DFoxitPDFSDKEvents_OnAnnotLButtonUpEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnAnnotLButtonUpDelegate != null && sinkHelper.m_OnAnnotLButtonUpDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // cnt 1 means the removed helper was the only one, so the wrapper is
                        // released.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes to OnAnnotRButtonDown. Adding the same handler as for OnAnnotLButtonDown
        /// still creates a separate helper here.
        /// </summary>
        public void add_OnAnnotRButtonDown(_DFoxitPDFSDKEvents_OnAnnotRButtonDownEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // The handler is set in the OnAnnotRButtonDown slot.
                sinkHelper.m_OnAnnotRButtonDownDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Detaches the oldest OnAnnotRButtonDown subscription. A null list means everything was
        /// already released, so it returns early.
        /// </summary>
        public void remove_OnAnnotRButtonDown(_DFoxitPDFSDKEvents_OnAnnotRButtonDownEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnAnnotRButtonDownDelegate != null && sinkHelper.m_OnAnnotRButtonDownDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // The connection point is kept while other helpers remain listed.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Registers an OnAnnotRButtonUp handler through a fresh advised helper.
        /// </summary>
        public void add_OnAnnotRButtonUp(_DFoxitPDFSDKEvents_OnAnnotRButtonUpEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Only the OnAnnotRButtonUp slot is filled.
                sinkHelper.m_OnAnnotRButtonUpDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Removes at most one OnAnnotRButtonUp subscription, matched by delegate equality in this
        /// slot.
        /// </summary>
        public void remove_OnAnnotRButtonUp(_DFoxitPDFSDKEvents_OnAnnotRButtonUpEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnAnnotRButtonUpDelegate != null && sinkHelper.m_OnAnnotRButtonUpDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // Example: the last OnAnnotRButtonUp helper, being the only list entry,
                        // gives cnt 1 and triggers the release.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes to OnAnnotLButtonDbClick, which is separate from OnDbClick and OnDbClickEx.
        /// </summary>
        public void add_OnAnnotLButtonDbClick(_DFoxitPDFSDKEvents_OnAnnotLButtonDbClickEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // The delegate is stored in the OnAnnotLButtonDbClick slot.
                sinkHelper.m_OnAnnotLButtonDbClickDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Detaches the first OnAnnotLButtonDbClick helper with an equal delegate. Other
        /// double-click slots are not consulted.
        /// </summary>
        public void remove_OnAnnotLButtonDbClick(_DFoxitPDFSDKEvents_OnAnnotLButtonDbClickEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnAnnotLButtonDbClickDelegate != null && sinkHelper.m_OnAnnotLButtonDbClickDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // Release waits for the list to empty, whatever the event of the remaining
                        // helpers.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Adds an OnAnnotMoving handler with its own cookie, calling Init first if needed.
        /// </summary>
        public void add_OnAnnotMoving(_DFoxitPDFSDKEvents_OnAnnotMovingEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Only this slot is set on the new helper.
                sinkHelper.m_OnAnnotMovingDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Removes the oldest OnAnnotMoving subscription. Its OnAnnotPosChanged counterpart is left
        /// advised.
        /// </summary>
        public void remove_OnAnnotMoving(_DFoxitPDFSDKEvents_OnAnnotMovingEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnAnnotMovingDelegate != null && sinkHelper.m_OnAnnotMovingDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // A count above 1 keeps the connection point for the remaining helpers.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes to OnAnnotMouseEnter. It pairs with OnAnnotMouseExit by name only, and each
        /// keeps its own helpers.
        /// </summary>
        public void add_OnAnnotMouseEnter(_DFoxitPDFSDKEvents_OnAnnotMouseEnterEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // The handler goes into the OnAnnotMouseEnter slot.
                sinkHelper.m_OnAnnotMouseEnterDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Detaches one OnAnnotMouseEnter subscription by delegate equality, oldest first.
        /// </summary>
        public void remove_OnAnnotMouseEnter(_DFoxitPDFSDKEvents_OnAnnotMouseEnterEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnAnnotMouseEnterDelegate != null && sinkHelper.m_OnAnnotMouseEnterDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // Example: one enter and one exit helper give cnt 2, so removing the enter
                        // handler keeps the connection point.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Registers an OnAnnotMouseExit handler through its own advised helper.
        /// </summary>
        public void add_OnAnnotMouseExit(_DFoxitPDFSDKEvents_OnAnnotMouseExitEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Only the OnAnnotMouseExit slot holds the delegate.
                sinkHelper.m_OnAnnotMouseExitDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Removes the first OnAnnotMouseExit helper whose delegate equals the handler, and does
        /// nothing when none does.
        /// </summary>
        public void remove_OnAnnotMouseExit(_DFoxitPDFSDKEvents_OnAnnotMouseExitEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnAnnotMouseExitDelegate != null && sinkHelper.m_OnAnnotMouseExitDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // cnt 1 releases the connection point, because no helper of any event
                        // remains.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes to OnSetSignatureInfo with a per-call helper and cookie on the shared
        /// connection point.
        /// </summary>
        public void add_OnSetSignatureInfo(_DFoxitPDFSDKEvents_OnSetSignatureInfoEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // The delegate is stored only in the OnSetSignatureInfo slot.
                sinkHelper.m_OnSetSignatureInfoDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Detaches the oldest OnSetSignatureInfo subscription. A released provider returns
        /// immediately.
        /// </summary>
        public void remove_OnSetSignatureInfo(_DFoxitPDFSDKEvents_OnSetSignatureInfoEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnSetSignatureInfoDelegate != null && sinkHelper.m_OnSetSignatureInfoDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // Other listed helpers keep cnt above 1 and the connection point alive.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Adds an OnSigning handler. Like every add, a duplicate handler gives a second helper
        /// instead of being ignored.
        /// </summary>
        public void add_OnSigning(_DFoxitPDFSDKEvents_OnSigningEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Only the OnSigning slot is filled.
                sinkHelper.m_OnSigningDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Removes one OnSigning subscription with an equal delegate. Two identical adds need two
        /// calls.
        /// </summary>
        public void remove_OnSigning(_DFoxitPDFSDKEvents_OnSigningEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnSigningDelegate != null && sinkHelper.m_OnSigningDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // Example: the second of two OnSigning removals, with nothing else listed,
                        // sees cnt 1 and releases the connection point.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes to OnVerifying through a fresh helper, advised before it is listed.
        /// </summary>
        public void add_OnVerifying(_DFoxitPDFSDKEvents_OnVerifyingEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // The handler is placed in the OnVerifying slot.
                sinkHelper.m_OnVerifyingDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Detaches the first OnVerifying helper with an equal delegate and leaves the rest in
        /// order.
        /// </summary>
        public void remove_OnVerifying(_DFoxitPDFSDKEvents_OnVerifyingEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnVerifyingDelegate != null && sinkHelper.m_OnVerifyingDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // Release happens only when this removal empties the shared list.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Registers an OnShowSignaturePropertyDialog handler with its own cookie.
        /// </summary>
        public void add_OnShowSignaturePropertyDialog(_DFoxitPDFSDKEvents_OnShowSignaturePropertyDialogEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Only this slot is set, so only remove_OnShowSignaturePropertyDialog can find the
                // helper.
                sinkHelper.m_OnShowSignaturePropertyDialogDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Removes the oldest OnShowSignaturePropertyDialog subscription whose delegate matches. No
        /// match leaves everything unchanged.
        /// </summary>
        public void remove_OnShowSignaturePropertyDialog(_DFoxitPDFSDKEvents_OnShowSignaturePropertyDialogEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnShowSignaturePropertyDialogDelegate != null && sinkHelper.m_OnShowSignaturePropertyDialogDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // With more helpers listed, only the cookie is detached and the connection
                        // point stays.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes to CreateImpression through a dedicated advised helper, running Init first on
        /// a fresh or released provider.
        /// </summary>
        public void add_CreateImpression(_DFoxitPDFSDKEvents_CreateImpressionEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // The delegate goes into the CreateImpression slot.
                sinkHelper.m_CreateImpressionDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Detaches one CreateImpression subscription, matched by delegate equality, oldest first.
        /// </summary>
        public void remove_CreateImpression(_DFoxitPDFSDKEvents_CreateImpressionEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_CreateImpressionDelegate != null && sinkHelper.m_CreateImpressionDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // Example: if CreateImpression held the only helper, cnt 1 triggers the
                        // release and the nulling of both fields.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Adds an OnFetchAsyncFileData handler with its own helper and cookie on the shared
        /// connection point.
        /// </summary>
        public void add_OnFetchAsyncFileData(_DFoxitPDFSDKEvents_OnFetchAsyncFileDataEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Only the OnFetchAsyncFileData slot is filled.
                sinkHelper.m_OnFetchAsyncFileDataDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Removes the first OnFetchAsyncFileData helper with an equal delegate. Calling it when
        /// nothing is subscribed returns at the null check.
        /// </summary>
        public void remove_OnFetchAsyncFileData(_DFoxitPDFSDKEvents_OnFetchAsyncFileDataEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnFetchAsyncFileDataDelegate != null && sinkHelper.m_OnFetchAsyncFileDataDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // The connection point is kept unless this was the final listed helper.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes to OnCurPageIndexChanged, which is separate from OnPageChange, with its own
        /// helper.
        /// </summary>
        public void add_OnCurPageIndexChanged(_DFoxitPDFSDKEvents_OnCurPageIndexChangedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // The handler sits in the OnCurPageIndexChanged slot, which remove_OnPageChange
                // does not read.
                sinkHelper.m_OnCurPageIndexChangedDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Detaches the oldest OnCurPageIndexChanged subscription. OnPageChange helpers are skipped
        /// even if they hold the same method.
        /// </summary>
        public void remove_OnCurPageIndexChanged(_DFoxitPDFSDKEvents_OnCurPageIndexChangedEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnCurPageIndexChangedDelegate != null && sinkHelper.m_OnCurPageIndexChangedDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // Example: with one helper for each of the two page events, cnt is 2, and
                        // this removal leaves the connection point in place.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Registers an OnSigContextMenuIndex handler. The several context-menu events each have a
        /// distinct slot.
        /// </summary>
        public void add_OnSigContextMenuIndex(_DFoxitPDFSDKEvents_OnSigContextMenuIndexEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Only the OnSigContextMenuIndex slot is set.
                sinkHelper.m_OnSigContextMenuIndexDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Removes one OnSigContextMenuIndex subscription. OnContextMenuIndex,
        /// OnPagesContextMenuIndex and OnBookmarkContextMenuIndex helpers are not considered.
        /// </summary>
        public void remove_OnSigContextMenuIndex(_DFoxitPDFSDKEvents_OnSigContextMenuIndexEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnSigContextMenuIndexDelegate != null && sinkHelper.m_OnSigContextMenuIndexDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // Release waits until the list holds no helpers at all.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes to OnPagesContextMenuIndex through a per-call advised helper.
        /// </summary>
        public void add_OnPagesContextMenuIndex(_DFoxitPDFSDKEvents_OnPagesContextMenuIndexEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // The delegate is stored in the OnPagesContextMenuIndex slot.
                sinkHelper.m_OnPagesContextMenuIndexDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Detaches the first OnPagesContextMenuIndex helper with an equal delegate, or nothing if
        /// none matches.
        /// </summary>
        public void remove_OnPagesContextMenuIndex(_DFoxitPDFSDKEvents_OnPagesContextMenuIndexEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnPagesContextMenuIndexDelegate != null && sinkHelper.m_OnPagesContextMenuIndexDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // cnt 1 means this was the last helper, so the wrapper is released.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Adds an OnBookmarkContextMenuIndex handler, creating the connection point first if none
        /// is held.
        /// </summary>
        public void add_OnBookmarkContextMenuIndex(_DFoxitPDFSDKEvents_OnBookmarkContextMenuIndexEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Only this slot holds the handler.
                sinkHelper.m_OnBookmarkContextMenuIndexDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Removes the oldest OnBookmarkContextMenuIndex subscription with an equal delegate and
        /// stops after one.
        /// </summary>
        public void remove_OnBookmarkContextMenuIndex(_DFoxitPDFSDKEvents_OnBookmarkContextMenuIndexEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnBookmarkContextMenuIndexDelegate != null && sinkHelper.m_OnBookmarkContextMenuIndexDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // A count above 1 keeps the connection point for the helpers still listed.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes to OnFormFieldClick, which is separate from OnClick, with its own helper and
        /// cookie.
        /// </summary>
        public void add_OnFormFieldClick(_DFoxitPDFSDKEvents_OnFormFieldClickEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // The handler goes into the OnFormFieldClick slot.
                sinkHelper.m_OnFormFieldClickDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Detaches one OnFormFieldClick subscription. remove_OnClick never reads this slot.
        /// </summary>
        public void remove_OnFormFieldClick(_DFoxitPDFSDKEvents_OnFormFieldClickEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnFormFieldClickDelegate != null && sinkHelper.m_OnFormFieldClickDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // Example: helpers for OnFormFieldClick and OnClick give cnt 2, so only
                        // this cookie is detached.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Registers an OnFormFieldKeyDown handler through a fresh advised helper.
        /// </summary>
        public void add_OnFormFieldKeyDown(_DFoxitPDFSDKEvents_OnFormFieldKeyDownEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Only the OnFormFieldKeyDown slot is set.
                sinkHelper.m_OnFormFieldKeyDownDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Removes the first OnFormFieldKeyDown helper with an equal delegate. OnFormFieldKeyUp
        /// helpers are skipped.
        /// </summary>
        public void remove_OnFormFieldKeyDown(_DFoxitPDFSDKEvents_OnFormFieldKeyDownEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnFormFieldKeyDownDelegate != null && sinkHelper.m_OnFormFieldKeyDownDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // The release waits until no helper of any event is left.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes to OnFormFieldKeyUp with its own cookie on the shared connection point.
        /// </summary>
        public void add_OnFormFieldKeyUp(_DFoxitPDFSDKEvents_OnFormFieldKeyUpEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // The delegate is stored in the OnFormFieldKeyUp slot.
                sinkHelper.m_OnFormFieldKeyUpDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Detaches the oldest OnFormFieldKeyUp subscription, or returns unchanged when the list is
        /// null or nothing matches.
        /// </summary>
        public void remove_OnFormFieldKeyUp(_DFoxitPDFSDKEvents_OnFormFieldKeyUpEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnFormFieldKeyUpDelegate != null && sinkHelper.m_OnFormFieldKeyUpDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // cnt 1 marks the final helper, so the connection point is released and
                        // nulled.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Adds an OnSetFocus handler. It and OnKillFocus keep separate slots and separate helpers.
        /// </summary>
        public void add_OnSetFocus(_DFoxitPDFSDKEvents_OnSetFocusEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Only the OnSetFocus slot holds the handler.
                sinkHelper.m_OnSetFocusDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Removes one OnSetFocus subscription by delegate equality, oldest first.
        /// </summary>
        public void remove_OnSetFocus(_DFoxitPDFSDKEvents_OnSetFocusEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnSetFocusDelegate != null && sinkHelper.m_OnSetFocusDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // Example: an OnSetFocus and an OnKillFocus helper give cnt 2, so the
                        // connection point survives this removal.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes to OnKillFocus through a per-call advised helper.
        /// </summary>
        public void add_OnKillFocus(_DFoxitPDFSDKEvents_OnKillFocusEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // The handler is placed in the OnKillFocus slot.
                sinkHelper.m_OnKillFocusDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Detaches the first OnKillFocus helper with an equal delegate and leaves the other
        /// helpers advised.
        /// </summary>
        public void remove_OnKillFocus(_DFoxitPDFSDKEvents_OnKillFocusEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnKillFocusDelegate != null && sinkHelper.m_OnKillFocusDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // Release happens only when the shared list just became empty.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Registers an OnDbClickEx handler, which is separate from OnDbClick, with its own helper
        /// and cookie.
        /// </summary>
        public void add_OnDbClickEx(_DFoxitPDFSDKEvents_OnDbClickExEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // Only the OnDbClickEx slot is filled.
                sinkHelper.m_OnDbClickExDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Removes the oldest OnDbClickEx subscription. Helpers added through add_OnDbClick stay
        /// advised.
        /// </summary>
        public void remove_OnDbClickEx(_DFoxitPDFSDKEvents_OnDbClickExEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnDbClickExDelegate != null && sinkHelper.m_OnDbClickExDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // Example: if OnDbClickEx held the only listed helper, cnt is 1 and both
                        // shared fields are reset.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Subscribes to OnRButtonClickEx, which is separate from OnRButtonClick, through a fresh
        /// advised helper.
        /// </summary>
        public void add_OnRButtonClickEx(_DFoxitPDFSDKEvents_OnRButtonClickExEventHandler handler)
        {
            lock (this)
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }

                _DFoxitPDFSDKEvents_SinkHelper sinkHelper = new _DFoxitPDFSDKEvents_SinkHelper();
                int cookie = 0;
                this.m_ConnectionPoint.Advise(sinkHelper, out cookie);
                sinkHelper.m_dwCookie = cookie;
                // The handler sits in the OnRButtonClickEx slot, the only one its remove method
                // compares.
                sinkHelper.m_OnRButtonClickExDelegate = handler;
                this.m_aEventSinkHelpers.Add(sinkHelper);
            }
        }
        /// <summary>
        /// Detaches one OnRButtonClickEx subscription with an equal delegate. OnRButtonClick
        /// helpers are not touched.
        /// </summary>
        public void remove_OnRButtonClickEx(_DFoxitPDFSDKEvents_OnRButtonClickExEventHandler handler)
        {
            lock (this)
            {
                if (this.m_aEventSinkHelpers == null)
                    return;

                int cnt = this.m_aEventSinkHelpers.Count;
                for (int i = 0; i < cnt; i++)
                {
                    _DFoxitPDFSDKEvents_SinkHelper sinkHelper = (_DFoxitPDFSDKEvents_SinkHelper)this.m_aEventSinkHelpers[i];
                    if (sinkHelper.m_OnRButtonClickExDelegate != null && sinkHelper.m_OnRButtonClickExDelegate.Equals(handler))
                    {
                        this.m_aEventSinkHelpers.RemoveAt(i);
                        this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
                        // A count above 1 keeps the connection point for the remaining helpers.
                        if (cnt == 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                            this.m_ConnectionPoint = null;
                            this.m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
        }
        /// <summary>
        /// Only stores the container and does not look up the connection point, so building a
        /// provider costs nothing until the first add_ call runs Init.
        /// </summary>
        public _DFoxitPDFSDKEvents_EventProvider(object pContainer)
        {
            // The cast throws if the object does not expose IConnectionPointContainer, so an
            // unusable container fails here and not at the first subscription.
            this.m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)pContainer;
        }
        /// <summary>
        /// Calls Cleanup, then tells the runtime this object's finalizer need not run. Cleanup is
        /// the single place teardown is expected to happen.
        /// </summary>
        public void Dispose()
        {
            // Runs before SuppressFinalize, so if Cleanup throws, finalization is not suppressed.
            this.Cleanup();
            // Suppressing finalization only after Cleanup keeps the finalizer as a fallback when
            // Dispose is never called.
            System.GC.SuppressFinalize(this);
        }
    }
}
