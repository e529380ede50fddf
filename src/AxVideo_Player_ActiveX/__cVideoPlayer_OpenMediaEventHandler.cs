/*
 * Handler signature for open-media events, whose argument carries a changeable media file name.
 */
namespace AxVideo_Player_ActiveX {
 public delegate void __cVideoPlayer_OpenMediaEventHandler(object sender, __cVideoPlayer_OpenMediaEvent e);
}
