using System;
using System.Runtime.InteropServices;
using System.Threading;

namespace Video_Player_ActiveX
{
    internal sealed partial class __cVideoPlayer_EventProvider
    {
        /// <summary>
        /// Unadvises every sink still held and releases the connection point. Failures are
        /// swallowed, as finalizer logic must.
        /// </summary>
        public void Finalize()
        {
            Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint != null)
                {
                    foreach (__cVideoPlayer_SinkHelper obj in m_aEventSinkHelpers)
                    {
                        m_ConnectionPoint.Unadvise(obj.m_dwCookie);
                    }
                    Marshal.ReleaseComObject(m_ConnectionPoint);
                }
            }
            catch (Exception)
            {
            }
            finally
            {
                Monitor.Exit(this);
            }
        }
    }
}
