using System;
using System.Runtime.InteropServices;

namespace AxVideo_Player_ActiveX {
  //Wrapper for caller to handle events
  [ClassInterface(ClassInterfaceType.None)]
  public class AxcVideoPlayerEventMulticaster : Video_Player_ActiveX.__cVideoPlayer {
    /// <summary>
    /// Every callback re-raises on this control, passing it as the sender, so handlers see the
    /// form's control rather than this sink.
    /// </summary>
    AxcVideoPlayer parent;

    public AxcVideoPlayerEventMulticaster(AxcVideoPlayer parent) {
      this.parent = parent;
    }

    public virtual void Error(int lErrNumber, string sErrMessage) {
      __cVideoPlayer_ErrorEvent e = new __cVideoPlayer_ErrorEvent(lErrNumber, sErrMessage);
      parent.RaiseOnErrorEvent(parent, e);
    }

    /// <summary>
    /// The file name is passed back by reference, so a handler can replace it before the player
    /// opens the file.
    /// </summary>
    public virtual void OpenMedia(ref string sMediaFile) {
      __cVideoPlayer_OpenMediaEvent e = new __cVideoPlayer_OpenMediaEvent(sMediaFile);
      parent.RaiseOnOpenMedia(parent, e);
      // Copied back only after every handler has run, so the last assignment to e.sMediaFile wins.
      sMediaFile = e.sMediaFile;
    }

    public virtual void Play() {
      EventArgs e = new EventArgs();
      parent.RaiseOnPlay(parent, e);
    }

    public virtual void StopPlay() {
      EventArgs e = new EventArgs();
      parent.RaiseOnStopPlay(parent, e);
    }

    public virtual void Pause() {
      EventArgs e = new EventArgs();
      parent.RaiseOnPause(parent, e);
    }

    public virtual void UnPause() {
      EventArgs e = new EventArgs();
      parent.RaiseOnUnPause(parent, e);
    }
  }
}
