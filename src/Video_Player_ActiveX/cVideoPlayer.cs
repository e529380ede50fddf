using System.Runtime.InteropServices;

namespace Video_Player_ActiveX
{
    /// <summary>
    /// The coclass interface: the control's methods and its events in one type. New on it creates
    /// cVideoPlayerClass.
    /// </summary>
    [ComImport]
    [Guid("F4AFE647-BAE1-401D-9385-3AFAFE964464")]
    [CoClass(typeof(cVideoPlayerClass))]
    public interface cVideoPlayer : _cVideoPlayer, __cVideoPlayer_Event
    {
    }
}
