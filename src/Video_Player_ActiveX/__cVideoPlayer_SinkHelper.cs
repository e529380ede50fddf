/*
 * Implements the event interface as a sink that forwards each incoming player notification to a
 * managed delegate. Each of the six methods checks its own delegate field and invokes it only when
 * that field is set, so an event with no subscriber does nothing. The delegate fields and the
 * cookie are public and are never assigned inside this class, and the constructor is internal, so
 * sinks are created only within this assembly.
 */
using System.Runtime.InteropServices;

namespace Video_Player_ActiveX
{
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class __cVideoPlayer_SinkHelper : __cVideoPlayer
    {
        /// <summary>
        /// One field per event; null means no handler is attached for that event.
        /// </summary>
        public __cVideoPlayer_ErrorEventHandler m_ErrorDelegate;

        public __cVideoPlayer_OpenMediaEventHandler m_OpenMediaDelegate;

        public __cVideoPlayer_PlayEventHandler m_PlayDelegate;

        public __cVideoPlayer_StopPlayEventHandler m_StopPlayDelegate;

        public __cVideoPlayer_PauseEventHandler m_PauseDelegate;

        public __cVideoPlayer_UnPauseEventHandler m_UnPauseDelegate;

        public int m_dwCookie;

        public void Error(int lErrNumber, string sErrMessage)
        {
            if (m_ErrorDelegate != null)
            {
                m_ErrorDelegate(lErrNumber, sErrMessage);
            }
        }

        public void OpenMedia(ref string sMediaFile)
        {
            if (m_OpenMediaDelegate != null)
            {
                // Passing sMediaFile by ref lets a handler's change flow back to the COM caller.
                m_OpenMediaDelegate(ref sMediaFile);
            }
        }

        public void Play()
        {
            if (m_PlayDelegate != null)
            {
                m_PlayDelegate();
            }
        }

        public void StopPlay()
        {
            if (m_StopPlayDelegate != null)
            {
                m_StopPlayDelegate();
            }
        }

        public void Pause()
        {
            if (m_PauseDelegate != null)
            {
                m_PauseDelegate();
            }
        }

        public void UnPause()
        {
            if (m_UnPauseDelegate != null)
            {
                m_UnPauseDelegate();
            }
        }

        internal __cVideoPlayer_SinkHelper()
        {
        }
    }
}
