using System.Runtime.InteropServices;

namespace Video_Player_ActiveX
{
    /// <summary>
    /// The .NET side of the control's events: one add and one remove per event. A subscriber
    /// reaches __cVideoPlayer_EventProvider, which the runtime creates from the attribute below.
    /// </summary>
    [ComVisible(false)]
    [ComEventInterface(typeof(__cVideoPlayer), typeof(__cVideoPlayer_EventProvider))]
    public interface __cVideoPlayer_Event
    {
        void add_Error(__cVideoPlayer_ErrorEventHandler handler);
        void remove_Error(__cVideoPlayer_ErrorEventHandler handler);
        void add_OpenMedia(__cVideoPlayer_OpenMediaEventHandler handler);
        void remove_OpenMedia(__cVideoPlayer_OpenMediaEventHandler handler);
        void add_Play(__cVideoPlayer_PlayEventHandler handler);
        void remove_Play(__cVideoPlayer_PlayEventHandler handler);
        void add_StopPlay(__cVideoPlayer_StopPlayEventHandler handler);
        void remove_StopPlay(__cVideoPlayer_StopPlayEventHandler handler);
        void add_Pause(__cVideoPlayer_PauseEventHandler handler);
        void remove_Pause(__cVideoPlayer_PauseEventHandler handler);
        void add_UnPause(__cVideoPlayer_UnPauseEventHandler handler);
        void remove_UnPause(__cVideoPlayer_UnPauseEventHandler handler);
    }
}
