/*
 * Parameterless delegate for the player's UnPause event, hidden from COM.
 */
using System.Runtime.InteropServices;

namespace Video_Player_ActiveX
{
    [ComVisible(false)]
    public delegate void __cVideoPlayer_UnPauseEventHandler();
}
