/*
 * Receives the player's COM event calls and re-raises each one through the parent AxcVideoPlayer,
 * always passing the parent as sender. The open-media argument object also carries the file name
 * back to the COM caller.
 */
using System;
using System.Runtime.InteropServices;

namespace AxVideo_Player_ActiveX {
  //Wrapper for caller to handle events
  [ClassInterface(ClassInterfaceType.None)]
  public class AxcVideoPlayerEventMulticaster : Video_Player_ActiveX.__cVideoPlayer {
    AxcVideoPlayer parent;

    public AxcVideoPlayerEventMulticaster(AxcVideoPlayer parent) {
      this.parent = parent;
    }

    public virtual void Error(int lErrNumber, string sErrMessage) {
      parent.RaiseOnErrorEvent(parent, new __cVideoPlayer_ErrorEvent(lErrNumber, sErrMessage));
    }

    public virtual void OpenMedia(ref string sMediaFile) {
      __cVideoPlayer_OpenMediaEvent e = new __cVideoPlayer_OpenMediaEvent(sMediaFile);
      parent.RaiseOnOpenMedia(parent, e);
      // Copies the name back from the event object, so a handler that changed it alters the ref
      // string the caller sees.
      sMediaFile = e.sMediaFile;
    }

    public virtual void Play() {
      parent.RaiseOnPlay(parent, new EventArgs());
    }

    public virtual void StopPlay() {
      parent.RaiseOnStopPlay(parent, new EventArgs());
    }

    public virtual void Pause() {
      parent.RaiseOnPause(parent, new EventArgs());
    }

    public virtual void UnPause() {
      parent.RaiseOnUnPause(parent, new EventArgs());
    }
  }
}
