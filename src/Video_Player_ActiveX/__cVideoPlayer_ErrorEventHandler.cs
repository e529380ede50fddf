/*
 * Delegate type for the player's Error event, taking its number and message.
 */
using System.Runtime.InteropServices;

namespace Video_Player_ActiveX
{
    [ComVisible(false)]
    public delegate void __cVideoPlayer_ErrorEventHandler([In] int lErrNumber, [In] [MarshalAs(UnmanagedType.BStr)] string sErrMessage);
}
