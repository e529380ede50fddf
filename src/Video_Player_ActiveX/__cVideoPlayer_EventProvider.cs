/*
 * Connects .NET event subscriptions to the COM connection point that the video player control
 * exposes for its outgoing interface. Each add method lazily runs Init, creates a sink helper,
 * advises it to get a cookie, stores the handler on it and appends it to the shared list. Each
 * remove method finds the first sink holding an equal handler, drops it from the list and
 * unadvises its cookie. All six event pairs share one connection point and one list under a lock
 * on the instance. Both are released and nulled when the last sink of any event leaves, so the
 * next add starts over with Init.
 */
using System;
using System.Collections;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Threading;

namespace Video_Player_ActiveX
{
    internal sealed partial class __cVideoPlayer_EventProvider : __cVideoPlayer_Event, IDisposable
    {
        /// <summary>
        /// Set by the constructor and read only by Init; a null container passes the constructor's
        /// cast, so the failure would only show up as a NullReferenceException in the first add.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;

        /// <summary>
        /// Holds every advised sink in subscription order; null until the first subscription and
        /// reset to null once the connection point is released.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;

        /// <summary>
        /// Init sets this field together with the list, and the remove methods null both together,
        /// so the add methods can test this field alone to decide whether Init is needed.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Looks up the outgoing interface's connection point and starts a fresh sink list; called
        /// lazily whenever no connection point is held.
        /// </summary>
        private void Init()
        {
            // The GUID of the outgoing interface that the sink helper implements selects which
            // connection point the container returns.
            Guid riid = typeof(__cVideoPlayer).GUID;
            // If FindConnectionPoint throws, the next line does not run, and the exception leaves
            // the add method after its finally releases the lock.
            m_ConnectionPointContainer.FindConnectionPoint(ref riid, out m_ConnectionPoint);
            // Any list that already exists is replaced here, but Init only runs while the
            // connection point is null, and every path in this class that nulls it also nulls the
            // list.
            m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// Each call advises a separate sink, even for a handler that is already subscribed; adding
        /// one handler twice makes the control call it twice per event, and it needs two removals.
        /// </summary>
        public void add_Error(__cVideoPlayer_ErrorEventHandler handler)
        {
            // Locking on this serialises add and remove so the lazy Init, the list and the release
            // of the connection point stay consistent.
            Monitor.Enter(this);
            try
            {
                // After the last subscriber leaves, the connection point is null again, so the
                // next subscription re-runs Init.
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                // A new sink is created for each subscription; Advise writes this sink's cookie
                // straight into its field through the out parameter.
                __cVideoPlayer_SinkHelper obj = new __cVideoPlayer_SinkHelper();
                // Advise runs before the sink is added to the list, so if it throws the list gains
                // no entry without a cookie.
                m_ConnectionPoint.Advise(obj, out obj.m_dwCookie);
                // The delegate is stored after Advise, so an event fired in between reaches a sink
                // whose delegate is still null, and the sink ignores it.
                obj.m_ErrorDelegate = handler;
                m_aEventSinkHelpers.Add(obj);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes only the first sink whose handler is equal to the given one; a handler added
        /// twice needs two removals. An unknown handler is ignored.
        /// </summary>
        public void remove_Error(__cVideoPlayer_ErrorEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    // count is taken before RemoveAt, so count <= 1 means the list held only this
                    // sink and is now empty.
                    int count = m_aEventSinkHelpers.Count;
                    // The scan runs in subscription order, so the earliest matching sink is the
                    // one removed.
                    for (int i = 0; i < count; i++)
                    {
                        __cVideoPlayer_SinkHelper obj = (__cVideoPlayer_SinkHelper)m_aEventSinkHelpers[i];
                        // Delegate equality compares the target and the method, so a delegate
                        // newly built from the same method and instance matches; a null handler
                        // matches nothing and the call does nothing.
                        if (obj.m_ErrorDelegate != null && obj.m_ErrorDelegate.Equals(handler))
                        {
                            // The return right after removal keeps the loop from reading past the
                            // shortened list.
                            m_aEventSinkHelpers.RemoveAt(i);
                            // Unadvise needs the cookie that Advise returned in the add method;
                            // after this call the control stops calling this sink.
                            m_ConnectionPoint.Unadvise(obj.m_dwCookie);
                            // Releasing here drops the COM connection once no subscriber remains,
                            // whichever event the subscribers were on.
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                // Nulling both fields restores the state before the first add, so
                                // the next add of any event runs Init again. Example: with an
                                // Error sink and a Play sink, removing Play sees count 2 and keeps
                                // the connection; removing Error then sees count 1 and releases
                                // it.
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            return;
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same sequence as add_Error, but the handler goes into the sink's OpenMedia field, so
        /// this sink forwards only OpenMedia calls.
        /// </summary>
        public void add_OpenMedia(__cVideoPlayer_OpenMediaEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                __cVideoPlayer_SinkHelper obj = new __cVideoPlayer_SinkHelper();
                m_ConnectionPoint.Advise(obj, out obj.m_dwCookie);
                // A handler stored here can change the media path that the control passes, because
                // the event's string parameter is passed by reference.
                obj.m_OpenMediaDelegate = handler;
                m_aEventSinkHelpers.Add(obj);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        public void remove_OpenMedia(__cVideoPlayer_OpenMediaEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    // Only sinks whose OpenMedia field is set can match, but count includes sinks
                    // for every event, so the release below depends on the total number of
                    // subscribers.
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        __cVideoPlayer_SinkHelper obj = (__cVideoPlayer_SinkHelper)m_aEventSinkHelpers[i];
                        if (obj.m_OpenMediaDelegate != null && obj.m_OpenMediaDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(obj.m_dwCookie);
                            // Example: with three OpenMedia sinks, the first removal sees count 3
                            // and keeps the connection, and the third sees count 1 and releases
                            // it.
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            return;
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Play subscription; the sink forwards only the control's Play call to this handler.
        /// </summary>
        public void add_Play(__cVideoPlayer_PlayEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                __cVideoPlayer_SinkHelper obj = new __cVideoPlayer_SinkHelper();
                m_ConnectionPoint.Advise(obj, out obj.m_dwCookie);
                obj.m_PlayDelegate = handler;
                m_aEventSinkHelpers.Add(obj);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Play removal; if no sink holds an equal handler, the loop ends with the list and
        /// connection point unchanged.
        /// </summary>
        public void remove_Play(__cVideoPlayer_PlayEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        __cVideoPlayer_SinkHelper obj = (__cVideoPlayer_SinkHelper)m_aEventSinkHelpers[i];
                        if (obj.m_PlayDelegate != null && obj.m_PlayDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(obj.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            return;
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// StopPlay subscription, built the same way; the sink's other event fields stay null, so
        /// its other event methods do nothing.
        /// </summary>
        public void add_StopPlay(__cVideoPlayer_StopPlayEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                __cVideoPlayer_SinkHelper obj = new __cVideoPlayer_SinkHelper();
                m_ConnectionPoint.Advise(obj, out obj.m_dwCookie);
                obj.m_StopPlayDelegate = handler;
                m_aEventSinkHelpers.Add(obj);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// StopPlay removal; when the list is already null because nothing is subscribed, the call
        /// returns at once without touching the connection point.
        /// </summary>
        public void remove_StopPlay(__cVideoPlayer_StopPlayEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        __cVideoPlayer_SinkHelper obj = (__cVideoPlayer_SinkHelper)m_aEventSinkHelpers[i];
                        if (obj.m_StopPlayDelegate != null && obj.m_StopPlayDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(obj.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            return;
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Pause subscription; it shares the one connection point that Init set up, with sinks for
        /// every other event.
        /// </summary>
        public void add_Pause(__cVideoPlayer_PauseEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                __cVideoPlayer_SinkHelper obj = new __cVideoPlayer_SinkHelper();
                m_ConnectionPoint.Advise(obj, out obj.m_dwCookie);
                obj.m_PauseDelegate = handler;
                m_aEventSinkHelpers.Add(obj);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Pause removal; it takes the same lock as the add methods, so a concurrent add cannot run
        /// Init while this method releases the connection point.
        /// </summary>
        public void remove_Pause(__cVideoPlayer_PauseEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        __cVideoPlayer_SinkHelper obj = (__cVideoPlayer_SinkHelper)m_aEventSinkHelpers[i];
                        if (obj.m_PauseDelegate != null && obj.m_PauseDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(obj.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            return;
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// UnPause subscription; as with every add method, a failing Advise leaves the list
        /// unchanged and the finally block releases the lock.
        /// </summary>
        public void add_UnPause(__cVideoPlayer_UnPauseEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                __cVideoPlayer_SinkHelper obj = new __cVideoPlayer_SinkHelper();
                m_ConnectionPoint.Advise(obj, out obj.m_dwCookie);
                obj.m_UnPauseDelegate = handler;
                m_aEventSinkHelpers.Add(obj);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// UnPause removal; this releases the shared connection point too when its sink is the last
        /// one left, even though other events were once subscribed.
        /// </summary>
        public void remove_UnPause(__cVideoPlayer_UnPauseEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers != null)
                {
                    int count = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < count; i++)
                    {
                        __cVideoPlayer_SinkHelper obj = (__cVideoPlayer_SinkHelper)m_aEventSinkHelpers[i];
                        if (obj.m_UnPauseDelegate != null && obj.m_UnPauseDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(obj.m_dwCookie);
                            if (count <= 1)
                            {
                                Marshal.ReleaseComObject(m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            return;
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// The argument must be the control's RCW and must implement IConnectionPointContainer, or
        /// the cast throws.
        /// </summary>
        public __cVideoPlayer_EventProvider(object RCWofConnectionPointContainer)
        {
            // An object that does not implement the interface throws InvalidCastException here,
            // while a null argument passes the cast and only fails later, when Init uses the
            // container.
            m_ConnectionPointContainer = (IConnectionPointContainer)RCWofConnectionPointContainer;
        }

        /// <summary>
        /// Runs the finalizer logic directly, then suppresses the later finalizer call so the
        /// cleanup is not repeated.
        /// </summary>
        public void Dispose()
        {
            Finalize();
            GC.SuppressFinalize(this);
        }
    }
}
