namespace GZIPKITLib
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The rest of the GZipKit event provider: the Progress event of _DGZipKitEvents_Event and the
    /// finalizer, which unadvises the sinks still connected.
    /// </summary>
    internal sealed partial class _DGZipKitEvents_EventProvider
    {
        event _DGZipKitEvents_ProgressEventHandler _DGZipKitEvents_Event.Progress
        {
            add { add_Progress(value); }
            remove { remove_Progress(value); }
        }

        ~_DGZipKitEvents_EventProvider()
        {
            Release();
        }

        /// <summary>
        /// Unadvises every sink and releases the connection point; does nothing when no handler is attached.
        /// </summary>
        private void Release()
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                    return;
                foreach (_DGZipKitEvents_SinkHelper EventSink in m_aEventSinkHelpers)
                    m_ConnectionPoint.Unadvise(EventSink.m_dwCookie);
                Marshal.ReleaseComObject(m_ConnectionPoint);
                m_ConnectionPoint = null;
                m_aEventSinkHelpers = null;
            }
        }
    }
}
