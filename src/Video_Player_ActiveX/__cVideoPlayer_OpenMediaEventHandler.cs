/*
 * Delegate for OpenMedia; a handler may rewrite the media path it receives.
 */
using System.Runtime.InteropServices;

namespace Video_Player_ActiveX
{
    [ComVisible(false)]
    public delegate void __cVideoPlayer_OpenMediaEventHandler([In][Out][MarshalAs(UnmanagedType.BStr)] ref string sMediaFile);
}
