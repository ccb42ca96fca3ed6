namespace GZIPKITLib
{
    using System.Collections;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System;

    /// <summary>
    /// Handles adding and removing GZipKit Progress event handlers.
    /// </summary>
    internal sealed partial class
    _DGZipKitEvents_EventProvider :
        _DGZipKitEvents_Event, IDisposable
    {
        /// <summary>
        /// Holds reference to connection point.
        /// </summary>
        ///<remarks>
        /// m_ConnectionPointContainer is set by the constructor.
        /// m_ConnectionPoint and m_aEventSinkHelpers are set by Init()
        /// and cleared when the last handler is removed.
        /// </remarks>
        private IConnectionPoint m_ConnectionPoint = null;

        /// <summary>
        /// Holds reference to connection point container.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer = null;

        /// <summary>
        /// Holds the sink helpers of the advised handlers.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;

        /// <summary>
        /// Finds the IConnectionPoint for GZipKit events.
        /// </summary>
        private void
        Init()
        {
            IConnectionPoint ConnectionPoint = null;
            Guid diid = new Guid(0x6bb57a45, 0xa199, 0x11d3, 0x98, 0x33, 0x00, 0x00, 0x21, 0xc7, 0x6e, 0xa2);

            m_ConnectionPointContainer.FindConnectionPoint(ref diid, out ConnectionPoint);

            m_ConnectionPoint = ConnectionPoint;

            m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// Adds event handler for Progress events.
        /// </summary>
        public void add_Progress(_DGZipKitEvents_ProgressEventHandler Progress)
        {
            _DGZipKitEvents_SinkHelper EventSink;
            int cookie;

            lock (this)
            {
                // The connection point is looked up on the first add and again after the last
                // removal has cleared it.
                if (m_ConnectionPoint == null)
                    Init();

                EventSink = new _DGZipKitEvents_SinkHelper();
                cookie = 0;
                // If Advise throws, the sink is never added to the list.
                m_ConnectionPoint.Advise(EventSink, out cookie);
                // The cookie is kept so remove_Progress can Unadvise this exact sink.
                EventSink.m_dwCookie = cookie;
                EventSink.m_ProgressDelegate = Progress;
                m_aEventSinkHelpers.Add(EventSink);
            }	// lock (this)
        }

        /// <summary>
        /// Removes event handler for Progress events.
        /// </summary>
        public void remove_Progress(_DGZipKitEvents_ProgressEventHandler Progress)
        {
            lock (this)
            {
                // A null list means nothing is attached, so removing any handler does nothing.
                if (m_aEventSinkHelpers != null)
                {
                    int Index;
                    int Count = m_aEventSinkHelpers.Count;
                    _DGZipKitEvents_SinkHelper EventSink;

                    for (Index = 0;  Index < Count;  ++Index)
                    {
                        EventSink = (_DGZipKitEvents_SinkHelper)m_aEventSinkHelpers[Index];

                        // Only the first sink holding an equal delegate is removed, so a handler
                        // attached twice needs two removals; sinks with a null delegate are
                        // skipped.
                        if ((EventSink.m_ProgressDelegate != null) && EventSink.m_ProgressDelegate.Equals(Progress))
                        {
                            m_aEventSinkHelpers.RemoveAt(Index);
                            m_ConnectionPoint.Unadvise(EventSink.m_dwCookie);

                            // Count was read before RemoveAt, so a value above 1 means other sinks
                            // are still advised and the connection point must stay open.
                            if (Count > 1)
                                break;

                            // The last handler is gone, so the connection point's COM reference is
                            // released now instead of waiting for garbage collection.
                            Marshal.ReleaseComObject(m_ConnectionPoint);

                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;

                            break;
                        }
                    }
                }	// if (m_aEventSinkHelpers != null)
            }	// lock (this)
        }

        /// <summary>
        /// Constructor
        /// </summary>
        public
        _DGZipKitEvents_EventProvider(object TypedObjectToAdvise)
        {
            // The cast throws InvalidCastException when the object is not a connection point
            // container.
            m_ConnectionPointContainer = (IConnectionPointContainer)TypedObjectToAdvise;
        }

        /// <summary>
        /// Runs the finalizer and suppresses later finalization.
        /// </summary>
        public void
        Dispose()
        {
            Release();
            GC.SuppressFinalize(this);
        }
    }
}
