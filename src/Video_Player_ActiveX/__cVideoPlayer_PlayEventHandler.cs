/*
 * Parameterless delegate for the player's Play event, hidden from COM.
 */
using System.Runtime.InteropServices;

namespace Video_Player_ActiveX
{
    [ComVisible(false)]
    public delegate void __cVideoPlayer_PlayEventHandler();
}
