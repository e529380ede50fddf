/*
 * Handler signature for error events, whose argument carries the error number and message.
 */
namespace AxVideo_Player_ActiveX {
 public delegate void __cVideoPlayer_ErrorEventHandler(object sender, __cVideoPlayer_ErrorEvent e);
}
