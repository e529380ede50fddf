/*
 * Hosts a COM video-player control inside Windows Forms by deriving from AxHost and forwarding
 * calls to the control's _cVideoPlayer interface. AxHost calls AttachInterfaces to fill the ocx
 * field, then CreateSink to connect an event sink to that object; DetachSink releases the
 * connection. Each property and public method first checks ocx. While ocx is null it throws
 * InvalidActiveXStateException; otherwise it passes its arguments straight through and returns the
 * COM result unchanged. Incoming events reach the six .NET events through the internal RaiseOn
 * methods, and two small classes carry the data for the error and open-media events.
 */
namespace AxVideo_Player_ActiveX
{
    using System;
    using System.Runtime.InteropServices;
    using System.ComponentModel;
    using System.Drawing.Design;
    using System.Windows.Forms;
    using Microsoft.Win32;
    using System.Runtime.CompilerServices;

    /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer"]/*' />
    [ClsidAttribute("{06752441-5e1e-45f6-9d05-3535e2ba6fd4}")]
    [DefaultEvent("ErrorEvent")]
    [DesignTimeVisible(true)]
    public class AxcVideoPlayer : AxHost
    {
        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.AxcVideoPlayer"]/*' />
        public AxcVideoPlayer() : base("06752441-5e1e-45f6-9d05-3535e2ba6fd4")
        {
        }

        /// <summary>
        /// Typed COM interface of the running control. It stays null until AttachInterfaces casts
        /// GetOcx() into it, and it is left null if that cast throws. Each property and public
        /// method checks this field before use, so it separates "control not created yet" from a
        /// real COM call.
        /// </summary>
        private Video_Player_ActiveX._cVideoPlayer ocx;
        /// <summary>
        /// Sink object built in CreateSink with a reference to this control. It is the object
        /// registered with the COM connection point, so COM calls into it for every event the
        /// control fires while the connection lasts.
        /// </summary>
        private AxcVideoPlayerEventMulticaster eventMulticaster;
        /// <summary>
        /// Handle to the COM event connection, created in CreateSink and released in DetachSink. It
        /// stays null if building the connection throws, and then no COM events are delivered to
        /// the .NET events.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.Error"]/*' />
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1073938436)]
        public virtual int Error
        {
            // Reads the COM Error property. DesignerSerializationVisibility.Hidden stops the
            // designer from writing this value into form code, so form setup never assigns it
            // while ocx may still be null.
            get 
            {
                if (ocx == null)
                {
                    // PropertyGet tells the exception which kind of access failed; the setter
                    // below reports PropertySet for the same member name.
                    throw new AxHost.InvalidActiveXStateException("Error", AxHost.ActiveXInvokeKind.PropertyGet);
                }

                // Nothing is cached on the .NET side, so two reads in a row each ask the COM
                // object for its current value.
                return ocx.Error;
            }
            set 
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Error", AxHost.ActiveXInvokeKind.PropertySet);
                }

                // The value goes to COM unchanged; no range is checked here.
                ocx.Error = value;
            }
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.Filename"]/*' />
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        [DispId(1073938437)]
        public virtual string Filename
        {
            // Filename is also hidden from designer serialization, so it has to be assigned in
            // code after the control has been created and ocx is set.
            get 
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Filename", AxHost.ActiveXInvokeKind.PropertyGet);
                }

                return ocx.Filename;
            }
            set 
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Filename", AxHost.ActiveXInvokeKind.PropertySet);
                }

                // The path is not validated or normalised here; null or any other string is handed
                // to COM exactly as given.
                ocx.Filename = value;
            }
        }

        /// <summary>
        /// Backing delegate for ErrorEvent, null while no handler is subscribed. Delegate.Combine
        /// and Delegate.Remove return a new delegate that replaces the field, so an invocation list
        /// already being run is not changed by a concurrent add or remove.
        /// </summary>
        private __cVideoPlayer_ErrorEventHandler ErrorEventHandler;

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.ErrorEvent"]/*' />
        public event __cVideoPlayer_ErrorEventHandler ErrorEvent
        {
            // MethodImplOptions.Synchronized on an instance accessor locks the control object
            // itself, so simultaneous add and remove calls cannot lose a subscription between
            // reading and writing the field.
            [MethodImplAttribute(MethodImplOptions.Synchronized)]
            add
            {
                // Combine on a null field simply returns value. Subscribing the same handler twice
                // stores it twice, and it then runs twice for each event.
                ErrorEventHandler = (__cVideoPlayer_ErrorEventHandler)System.Delegate.Combine(ErrorEventHandler, value);
            }
            [MethodImplAttribute(MethodImplOptions.Synchronized)]
            remove
            {
                // Remove drops only the last matching occurrence. Removing the final handler sets
                // the field back to null, which RaiseOnErrorEvent treats as having no subscribers.
                ErrorEventHandler = (__cVideoPlayer_ErrorEventHandler)System.Delegate.Remove(ErrorEventHandler, value);
            }
        }


        /// <summary>
        /// Backing delegate for OpenMedia, managed the same way as ErrorEventHandler and invoked by
        /// RaiseOnOpenMedia with a __cVideoPlayer_OpenMediaEvent.
        /// </summary>
        private __cVideoPlayer_OpenMediaEventHandler OpenMediaEventHandler;

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.OpenMedia"]/*' />
        public event __cVideoPlayer_OpenMediaEventHandler OpenMedia
        {
            [MethodImplAttribute(MethodImplOptions.Synchronized)]
            add
            {
                OpenMediaEventHandler = (__cVideoPlayer_OpenMediaEventHandler)System.Delegate.Combine(OpenMediaEventHandler, value);
            }
            [MethodImplAttribute(MethodImplOptions.Synchronized)]
            remove
            {
                OpenMediaEventHandler = (__cVideoPlayer_OpenMediaEventHandler)System.Delegate.Remove(OpenMediaEventHandler, value);
            }
        }


        /// <summary>
        /// Play, StopPlay, Pause and UnPause use the plain EventHandler type, so their raisers pass
        /// System.EventArgs and no data travels with them.
        /// </summary>
        private EventHandler PlayEventHandler;

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.Play"]/*' />
        public event EventHandler Play
        {
            [MethodImplAttribute(MethodImplOptions.Synchronized)]
            add
            {
                PlayEventHandler = (EventHandler)System.Delegate.Combine(PlayEventHandler, value);
            }
            [MethodImplAttribute(MethodImplOptions.Synchronized)]
            remove
            {
                PlayEventHandler = (EventHandler)System.Delegate.Remove(PlayEventHandler, value);
            }
        }


        /// <summary>
        /// Invoked by RaiseOnStopPlay; subscribed and removed under the same instance lock as the
        /// other events.
        /// </summary>
        private EventHandler StopPlayEventHandler;

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.StopPlay"]/*' />
        public event EventHandler StopPlay
        {
            [MethodImplAttribute(MethodImplOptions.Synchronized)]
            add
            {
                StopPlayEventHandler = (EventHandler)System.Delegate.Combine(StopPlayEventHandler, value);
            }
            [MethodImplAttribute(MethodImplOptions.Synchronized)]
            remove
            {
                StopPlayEventHandler = (EventHandler)System.Delegate.Remove(StopPlayEventHandler, value);
            }
        }


        /// <summary>
        /// Invoked by RaiseOnPause; null until the first handler is added.
        /// </summary>
        private EventHandler PauseEventHandler;

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.Pause"]/*' />
        public event EventHandler Pause
        {
            [MethodImplAttribute(MethodImplOptions.Synchronized)]
            add
            {
                PauseEventHandler = (EventHandler)System.Delegate.Combine(PauseEventHandler, value);
            }
            [MethodImplAttribute(MethodImplOptions.Synchronized)]
            remove
            {
                PauseEventHandler = (EventHandler)System.Delegate.Remove(PauseEventHandler, value);
            }
        }


        /// <summary>
        /// Invoked by RaiseOnUnPause; null until the first handler is added.
        /// </summary>
        private EventHandler UnPauseEventHandler;

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.UnPause"]/*' />
        public event EventHandler UnPause
        {
            [MethodImplAttribute(MethodImplOptions.Synchronized)]
            add
            {
                UnPauseEventHandler = (EventHandler)System.Delegate.Combine(UnPauseEventHandler, value);
            }
            [MethodImplAttribute(MethodImplOptions.Synchronized)]
            remove
            {
                UnPauseEventHandler = (EventHandler)System.Delegate.Remove(UnPauseEventHandler, value);
            }
        }


        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.RewindByMS"]/*' />
        public virtual int RewindByMS(System.Int32 numMS)
        {
            // Every wrapper method uses the same guard. Before the COM object is attached it
            // throws InvalidActiveXStateException naming the method and MethodInvoke, instead of
            // failing later with a NullReferenceException.
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("RewindByMS", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            // numMS and the returned int pass through untouched; any meaning of the return code
            // comes from the COM control, not from this class.
            return ocx.RewindByMS(numMS);
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.RewindByFrames"]/*' />
        public virtual int RewindByFrames(System.Int32 numFrames)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("RewindByFrames", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            // No sign or range check happens here, so a zero or negative frame count reaches COM
            // exactly as given.
            return ocx.RewindByFrames(numFrames);
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.RewindBySeconds"]/*' />
        public virtual int RewindBySeconds(System.Int32 numSec)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("RewindBySeconds", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            // Same pass-through as RewindByMS, with a count named in seconds instead of
            // milliseconds.
            return ocx.RewindBySeconds(numSec);
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.ForwardByFrames"]/*' />
        public virtual int ForwardByFrames(System.Int32 numFrames)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ForwardByFrames", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            // The three Forward methods mirror the three Rewind methods one for one and differ
            // only in the COM member they call.
            return ocx.ForwardByFrames(numFrames);
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.ForwardByMS"]/*' />
        public virtual int ForwardByMS(System.Int32 numMS)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ForwardByMS", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            return ocx.ForwardByMS(numMS);
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.ForwardBySeconds"]/*' />
        public virtual int ForwardBySeconds(System.Int32 numSec)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ForwardBySeconds", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            // Each wrapper is virtual, so a subclass can intercept a call such as this one and
            // still reach COM through base.ForwardBySeconds.
            return ocx.ForwardBySeconds(numSec);
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.CheckDeviceReady"]/*' />
        public virtual string CheckDeviceReady()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("CheckDeviceReady", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            // The string comes back from COM unchanged; nothing is parsed or trimmed on this side.
            return ocx.CheckDeviceReady();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.SetSpeed"]/*' />
        public virtual int SetSpeed(System.Int32 value)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetSpeed", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            // The speed value is passed as a plain Int32; this class places no limits on it.
            return ocx.SetSpeed(value);
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.SetLeftVolume"]/*' />
        public virtual int SetLeftVolume(System.Int32 value)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetLeftVolume", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            // Left and right volume have separate setters and getters. SetVolume further down
            // takes a single value for the COM control's overall volume.
            return ocx.SetLeftVolume(value);
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.SetRightVolume"]/*' />
        public virtual int SetRightVolume(System.Int32 value)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetRightVolume", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            return ocx.SetRightVolume(value);
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.SecondsAsTimeString"]/*' />
        public virtual string SecondsAsTimeString(System.Int32 wSeconds)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SecondsAsTimeString", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            // Any conversion of wSeconds to text happens inside the COM control; this wrapper does
            // no formatting of its own.
            return ocx.SecondsAsTimeString(wSeconds);
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.GetLengthInFrames"]/*' />
        public virtual int GetLengthInFrames()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetLengthInFrames", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            // Length is offered in frames, milliseconds and seconds by three separate COM calls;
            // none is derived from another here.
            return ocx.GetLengthInFrames();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.GetLengthInMS"]/*' />
        public virtual int GetLengthInMS()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetLengthInMS", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            return ocx.GetLengthInMS();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.PlayFullScreen"]/*' />
        public virtual int PlayFullScreen()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("PlayFullScreen", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            // Takes no arguments, so how the control enters full-screen mode is decided entirely
            // on the COM side.
            return ocx.PlayFullScreen();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.GetLengthInSec"]/*' />
        public virtual int GetLengthInSec()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetLengthInSec", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            return ocx.GetLengthInSec();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.SetVideoOff"]/*' />
        public virtual int SetVideoOff()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetVideoOff", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            // SetVideoOff and SetVideoOn are separate COM calls rather than one toggle, so calling
            // the same one twice just repeats that call.
            return ocx.SetVideoOff();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.SetVideoOn"]/*' />
        public virtual int SetVideoOn()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetVideoOn", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            return ocx.SetVideoOn();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.PauseMovie"]/*' />
        public virtual int PauseMovie()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("PauseMovie", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            // PauseMovie and ResumeMovie are plain method calls. Any Pause or UnPause event only
            // reaches handlers if the COM control fires it through the sink connected in
            // CreateSink.
            return ocx.PauseMovie();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.ResumeMovie"]/*' />
        public virtual int ResumeMovie()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ResumeMovie", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            return ocx.ResumeMovie();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.GetPositionInMS"]/*' />
        public virtual int GetPositionInMS()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetPositionInMS", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            // Position is read fresh from COM on each call, so a value taken during playback may
            // already be out of date when it is used.
            return ocx.GetPositionInMS();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.GetRate"]/*' />
        public virtual int GetRate()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetRate", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            return ocx.GetRate();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.GetPositionInFrames"]/*' />
        public virtual int GetPositionInFrames()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetPositionInFrames", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            return ocx.GetPositionInFrames();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.GetStatus"]/*' />
        public virtual string GetStatus()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetStatus", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            // GetStatus, GetVideoStatus and GetAudioStatus return COM strings with no
            // interpretation here.
            return ocx.GetStatus();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.CloseMovie"]/*' />
        public virtual int CloseMovie()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("CloseMovie", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            // CloseMovie does not touch ocx or the event connection; the control object stays
            // attached and usable afterwards.
            return ocx.CloseMovie();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.GetFormatPosition"]/*' />
        public virtual string GetFormatPosition()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetFormatPosition", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            return ocx.GetFormatPosition();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.GetFormatLength"]/*' />
        public virtual string GetFormatLength()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetFormatLength", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            // The formatted length string is whatever the COM control produces; compare it with
            // GetFormatPosition only if both come from the same time format.
            return ocx.GetFormatLength();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.GetVolume"]/*' />
        public virtual int GetVolume()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetVolume", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            return ocx.GetVolume();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.GetVideoStatus"]/*' />
        public virtual string GetVideoStatus()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetVideoStatus", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            return ocx.GetVideoStatus();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.GetTimeFormat"]/*' />
        public virtual string GetTimeFormat()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetTimeFormat", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            return ocx.GetTimeFormat();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.GetLeftVolume"]/*' />
        public virtual int GetLeftVolume()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetLeftVolume", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            // The two channel getters match SetLeftVolume and SetRightVolume and return the raw
            // COM integer.
            return ocx.GetLeftVolume();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.GetPositionInSec"]/*' />
        public virtual int GetPositionInSec()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetPositionInSec", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            return ocx.GetPositionInSec();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.GetRightVolume"]/*' />
        public virtual int GetRightVolume()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetRightVolume", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            return ocx.GetRightVolume();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.SetAudioOff"]/*' />
        public virtual int SetAudioOff()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetAudioOff", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            // Audio on and off are two separate COM calls, as are the per-channel calls that
            // follow.
            return ocx.SetAudioOff();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.SetAudioOn"]/*' />
        public virtual int SetAudioOn()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetAudioOn", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            return ocx.SetAudioOn();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.SetLeftOff"]/*' />
        public virtual int SetLeftOff()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetLeftOff", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            return ocx.SetLeftOff();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.SetRightOff"]/*' />
        public virtual int SetRightOff()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetRightOff", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            return ocx.SetRightOff();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.SetLeftOn"]/*' />
        public virtual int SetLeftOn()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetLeftOn", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            return ocx.SetLeftOn();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.SetRightOn"]/*' />
        public virtual int SetRightOn()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetRightOn", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            return ocx.SetRightOn();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.SetDoorOpen"]/*' />
        public virtual int SetDoorOpen()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetDoorOpen", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            // SetDoorOpen and SetDoorClosed are passed straight to COM with no argument and no
            // state check on the .NET side.
            return ocx.SetDoorOpen();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.SetDoorClosed"]/*' />
        public virtual int SetDoorClosed()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetDoorClosed", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            return ocx.SetDoorClosed();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.SetVolume"]/*' />
        public virtual int SetVolume(System.Int32 lValue)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetVolume", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            // lValue is passed unchanged; the per-channel setters are separate calls and are not
            // invoked from here.
            return ocx.SetVolume(lValue);
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.SetPositionTo"]/*' />
        public virtual int SetPositionTo(System.Int32 lSecond)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetPositionTo", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            // lSecond goes to COM as given; this wrapper does not clamp it against GetLengthInSec.
            return ocx.SetPositionTo(lSecond);
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.RestartMovie"]/*' />
        public virtual int RestartMovie()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("RestartMovie", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            return ocx.RestartMovie();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.Init"]/*' />
        public virtual int Init()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("Init", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            // The parameterless overload builds a one-element argument array and calls the COM
            // Init through reflection with the value set below, instead of calling ocx.Init
            // directly.
            object[] arguments = new object[1];
            arguments[0] = "";

            // GetMethod looks up by name only, so if _cVideoPlayer ever declared more than one
            // Init this lookup would throw AmbiguousMatchException.
            System.Reflection.MethodInfo init = typeof(Video_Player_ActiveX._cVideoPlayer).GetMethod("Init");

            // MethodInfo.Invoke wraps any exception raised by the COM call in
            // TargetInvocationException, unlike the direct call in Init(string). The boxed result
            // is unboxed straight to Int32.
            return (System.Int32)init.Invoke(ocx, arguments);
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.Init1"]/*' />
        public virtual int Init(System.String sKey)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("Init", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            // A direct interface call, so an exception from COM reaches the caller unwrapped here.
            return ocx.Init(sKey);
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.DeInit"]/*' />
        public virtual int DeInit()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("DeInit", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            // DeInit leaves ocx assigned, so further wrapper calls still pass the null guard and
            // go to COM.
            return ocx.DeInit();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.StepFrames"]/*' />
        public virtual int StepFrames(System.Int32 value)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("StepFrames", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            // value is forwarded as given; its sign is not checked here.
            return ocx.StepFrames(value);
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.RestoreSizeDefault"]/*' />
        public virtual int RestoreSizeDefault()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("RestoreSizeDefault", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            return ocx.RestoreSizeDefault();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.OpenMovie"]/*' />
        public virtual int OpenMovie()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("OpenMovie", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            // Takes no file name. Any file used here is whatever the COM control already holds,
            // for example through the Filename property.
            return ocx.OpenMovie();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.OpenMovie1"]/*' />
        public virtual int OpenMovieWindow(System.String sFileName, bool bNewWindow)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("OpenMovieWindow", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            // sFileName and bNewWindow both go to COM unchanged. The public name OpenMovieWindow
            // is also used as the member name in the exception.
            return ocx.OpenMovieWindow(sFileName, bNewWindow);
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.MinimizeMovie"]/*' />
        public virtual int MinimizeMovie()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("MinimizeMovie", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            return ocx.MinimizeMovie();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.PlayMovie"]/*' />
        public virtual int PlayMovie()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("PlayMovie", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            // PlayMovie only starts the COM call. The Play event reaches handlers only if the
            // control fires it through the connected sink.
            return ocx.PlayMovie();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.HideMovie"]/*' />
        public virtual int HideMovie()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("HideMovie", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            return ocx.HideMovie();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.ShowMovie"]/*' />
        public virtual int ShowMovie()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ShowMovie", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            return ocx.ShowMovie();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.RestoreMovie"]/*' />
        public virtual int RestoreMovie()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("RestoreMovie", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            return ocx.RestoreMovie();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.StopMovie"]/*' />
        public virtual int StopMovie()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("StopMovie", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            // StopMovie is separate from CloseMovie; this wrapper does not call one from the
            // other.
            return ocx.StopMovie();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.ExtractCurrentMovieSize"]/*' />
        public virtual int ExtractCurrentMovieSize(System.Int32 wLeft, System.Int32 wTop, ref System.Int32 wWidth, ref System.Int32 wHeight)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ExtractCurrentMovieSize", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            // wLeft and wTop are passed by value while wWidth and wHeight are ref, so COM can
            // write only the size back, and those values land in the caller's own variables.
            return ocx.ExtractCurrentMovieSize(wLeft, wTop, ref wWidth, ref wHeight);
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.ExtractDefaultMovieSize"]/*' />
        public virtual int ExtractDefaultMovieSize(ref System.Int32 wWidth, ref System.Int32 wHeight)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ExtractDefaultMovieSize", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            // Both arguments are ref, so any values COM writes replace the caller's width and
            // height.
            return ocx.ExtractDefaultMovieSize(ref wWidth, ref wHeight);
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.GetBitsPerPixel"]/*' />
        public virtual int GetBitsPerPixel()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetBitsPerPixel", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            // The returned integer comes straight from COM; no conversion is applied.
            return ocx.GetBitsPerPixel();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.GetMovieInput"]/*' />
        public virtual string GetMovieInput()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetMovieInput", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            return ocx.GetMovieInput();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.GetMovieOutput"]/*' />
        public virtual string GetMovieOutput()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetMovieOutput", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            return ocx.GetMovieOutput();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.GetAudioStatus"]/*' />
        public virtual string GetAudioStatus()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetAudioStatus", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            return ocx.GetAudioStatus();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.SizeLocateMovie"]/*' />
        public virtual int SizeLocateMovie(System.Int32 left, System.Int32 top, System.Int32 width, System.Int32 height)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SizeLocateMovie", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            // The four values go to COM in left, top, width, height order; a call site that swaps
            // width and height is not detected here.
            return ocx.SizeLocateMovie(left, top, width, height);
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.IsMoviePlaying"]/*' />
        public virtual bool IsMoviePlaying()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("IsMoviePlaying", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            // The bool result is taken from the interop interface as is; the wrapper keeps no
            // playing flag of its own.
            return ocx.IsMoviePlaying();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.IsMoviePaused"]/*' />
        public virtual bool IsMoviePaused()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("IsMoviePaused", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            // Paused state is asked of COM each time and is not derived from the Pause or UnPause
            // events.
            return ocx.IsMoviePaused();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.CheckError"]/*' />
        public virtual string CheckError()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("CheckError", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            // The COM CheckError takes its error number by reference. Reflection writes any
            // updated value back into arguments[0], but this overload returns only the message
            // string and drops that number.
            object[] arguments = new object[1];
            arguments[0] = 0;

            // This uses the same name-only lookup as Init(). Reflection lets the by-reference
            // argument be supplied as a boxed object without a caller variable.
            System.Reflection.MethodInfo checkError = typeof(Video_Player_ActiveX._cVideoPlayer).GetMethod("CheckError");

            // The result is cast directly to string, and a failure inside COM arrives wrapped in
            // TargetInvocationException.
            return (System.String)checkError.Invoke(ocx, arguments);
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.CheckError1"]/*' />
        public virtual string CheckError(ref System.Int32 lErr)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("CheckError", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            // lErr is passed by ref, so the caller's variable receives any error number COM writes
            // back, which the parameterless overload discards.
            return ocx.CheckError(ref lErr);
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.GetDeviceName"]/*' />
        public virtual string GetDeviceName()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetDeviceName", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            // Device name and version are separate COM strings, each fetched on demand.
            return ocx.GetDeviceName();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.GetDeviceVersion"]/*' />
        public virtual string GetDeviceVersion()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetDeviceVersion", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            return ocx.GetDeviceVersion();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.GetNominalFrameRate"]/*' />
        public virtual int GetNominalFrameRate()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetNominalFrameRate", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            // Nominal rate and frames-per-second rate come from two different COM calls; neither
            // is computed from the other here.
            return ocx.GetNominalFrameRate();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.GetFramePerSecRate"]/*' />
        public virtual int GetFramePerSecRate()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetFramePerSecRate", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            return ocx.GetFramePerSecRate();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.GetCurrentSize"]/*' />
        public virtual string GetCurrentSize()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetCurrentSize", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            // Current and default size are returned as COM strings. The Extract methods above
            // return the same kind of information as integers through ref parameters.
            return ocx.GetCurrentSize();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.GetDefaultSize"]/*' />
        public virtual string GetDefaultSize()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetDefaultSize", AxHost.ActiveXInvokeKind.MethodInvoke);
            }

            return ocx.GetDefaultSize();
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.CreateSink"]/*' />
        protected override void CreateSink()
        {
            // AxHost calls this after AttachInterfaces, so ocx is already set when the connection
            // is made. If anything here throws, the exception is swallowed, cookie may stay null
            // and the .NET events never fire.
            try
            {
                // The multicaster is given a reference to this control when it is constructed.
                eventMulticaster = new AxcVideoPlayerEventMulticaster(this);
                // ConnectionPointCookie finds the connection point on ocx for the __cVideoPlayer
                // source interface and registers the multicaster there; the sink object must
                // implement that interface or the constructor throws.
                cookie = new AxHost.ConnectionPointCookie(ocx, eventMulticaster, typeof(Video_Player_ActiveX.__cVideoPlayer));
            }
            catch (Exception)
            {
            }
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.DetachSink"]/*' />
        protected override void DetachSink()
        {
            // AxHost calls this to stop event delivery; Disconnect releases the connection made in
            // CreateSink.
            try
            {
                // If CreateSink failed, cookie is null and the resulting exception is caught
                // below, so this override lets no exception escape.
                cookie.Disconnect();
            }
            catch (Exception)
            {
            }
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.AttachInterfaces"]/*' />
        protected override void AttachInterfaces()
        {
            try
            {
                // The cast throws if the COM object does not implement _cVideoPlayer. That
                // exception is swallowed, ocx stays null, and every later wrapper call throws
                // InvalidActiveXStateException.
                ocx = (Video_Player_ActiveX._cVideoPlayer) GetOcx();
            }
            catch (Exception)
            {
            }
        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.RaiseOnErrorEvent"]/*' />
        internal void RaiseOnErrorEvent(object sender, __cVideoPlayer_ErrorEvent e)
        {
            // With no subscribers the call does nothing. Otherwise sender and e go on unchanged,
            // so handlers see whatever object the caller passed as sender.
            if (ErrorEventHandler != null)
            {
                ErrorEventHandler(sender, e);
            }

        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.RaiseOnOpenMedia"]/*' />
        internal void RaiseOnOpenMedia(object sender, __cVideoPlayer_OpenMediaEvent e)
        {
            // Same null check as the error raiser; the OpenMedia data object is handed to handlers
            // as received.
            if (OpenMediaEventHandler != null)
            {
                OpenMediaEventHandler(sender, e);
            }

        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.RaiseOnPlay"]/*' />
        internal void RaiseOnPlay(object sender, System.EventArgs e)
        {
            // Raisers are internal, so only code inside this assembly can fire the public events.
            if (PlayEventHandler != null)
            {
                PlayEventHandler(sender, e);
            }

        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.RaiseOnStopPlay"]/*' />
        internal void RaiseOnStopPlay(object sender, System.EventArgs e)
        {
            // Handlers run on the thread that calls this method; nothing here marshals the call to
            // the UI thread.
            if (StopPlayEventHandler != null)
            {
                StopPlayEventHandler(sender, e);
            }

        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.RaiseOnPause"]/*' />
        internal void RaiseOnPause(object sender, System.EventArgs e)
        {
            // An exception thrown by a handler propagates to the caller and stops any later
            // handlers in the list.
            if (PauseEventHandler != null)
            {
                PauseEventHandler(sender, e);
            }

        }

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="AxcVideoPlayer.RaiseOnUnPause"]/*' />
        internal void RaiseOnUnPause(object sender, System.EventArgs e)
        {
            // Same pattern as the other raisers; UnPause carries no data beyond EventArgs.
            if (UnPauseEventHandler != null)
            {
                UnPauseEventHandler(sender, e);
            }

        }

    }

    /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="__cVideoPlayer_ErrorEvent"]/*' />
    public class __cVideoPlayer_ErrorEvent
    {
        /// <summary>
        /// Public mutable fields with no validation. The class is a plain object rather than an
        /// EventArgs subclass, so handlers may change these values after the event is raised.
        /// </summary>
        public int lErrNumber;
        public string sErrMessage;

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="__cVideoPlayer_ErrorEvent.__cVideoPlayer_ErrorEvent"]/*' />
        public __cVideoPlayer_ErrorEvent(int lErrNumber, string sErrMessage)
        {
            // Both constructor arguments are stored as given; null for the message is accepted.
            this.lErrNumber = lErrNumber;
            this.sErrMessage = sErrMessage;
        }
    }

    /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="__cVideoPlayer_OpenMediaEvent"]/*' />
    public class __cVideoPlayer_OpenMediaEvent
    {
        /// <summary>
        /// Stores the single string passed to the constructor, unchanged and possibly null.
        /// </summary>
        public string sMediaFile;

        /// <include file='doc\AxcVideoPlayer.uex' path='docs/doc[@for="__cVideoPlayer_OpenMediaEvent.__cVideoPlayer_OpenMediaEvent"]/*' />
        public __cVideoPlayer_OpenMediaEvent(string sMediaFile)
        {
            this.sMediaFile = sMediaFile;
        }
    }
}
