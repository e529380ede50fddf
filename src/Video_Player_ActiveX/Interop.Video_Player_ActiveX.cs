/*
 * Wraps a COM video player control so that managed code can open, play, seek and query a movie and
 * receive its playback events. No member has a managed body. Each property, method and event
 * accessor is an InternalCall extern that the runtime forwards to the COM object created for this
 * class. Numbers come back as the control's int return value, and text comes back as a BSTR turned
 * into a managed string. The add_ and remove_ pairs at the end attach and detach handlers for the
 * six event kinds.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Video_Player_ActiveX
{
    /// <summary>
    /// The runtime creates this class from the COM CLSID in the Guid attribute, so that value must
    /// match the registered control. The ComSourceInterfaces string is a null-separated list of
    /// event interface names and must end with a double null. ClassInterface None means callers
    /// reach the members only through the implemented interfaces.
    /// </summary>
    [
        ComImport,
        Guid("06752441-5E1E-45F6-9D05-3535E2BA6FD4"),
        TypeLibType(TypeLibTypeFlags.FControl),
        ClassInterface(ClassInterfaceType.None),
        ComSourceInterfaces("Video_Player_ActiveX.__cVideoPlayer\0\0")
    ]
    public class cVideoPlayerClass : _cVideoPlayer, cVideoPlayer, __cVideoPlayer_Event
    {
        // Properties
        [DispId(0x40030004)]
        public virtual extern int Error { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// Filename is marshalled as a BSTR in both directions. The getter hands back a new managed
        /// string, and the setter sends the given text to the control.
        /// </summary>
        [DispId(0x40030005)]
        public virtual extern string Filename { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }

        // Methods
        /// <summary>
        /// The key is sent as a BSTR and is marked Optional, so a caller may omit it. The int that
        /// comes back is the COM return value, not an HRESULT. A failing HRESULT is raised as a
        /// COMException instead.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030001)]
        public virtual extern int Init([In, Optional, MarshalAs(UnmanagedType.BStr)] string sKey);
        /// <summary>
        /// Each DispId identifies its member when the control is reached through IDispatch, so it
        /// must match the control's own numbering. Renaming the managed method does not change
        /// which member is called, but changing the number does.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030002)]
        public virtual extern int DeInit();
        /// <summary>
        /// The value is passed by value, so the control cannot change the caller's variable here,
        /// unlike the ref sizes of ExtractCurrentMovieSize below.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030003)]
        public virtual extern int StepFrames([In] int value);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030004)]
        public virtual extern int RestoreSizeDefault();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030005)]
        public virtual extern int OpenMovie();
        /// <summary>
        /// The file name goes out as a BSTR. bNewWindow has no MarshalAs, so it is passed with the
        /// COM interop default for bool, a VARIANT_BOOL, where true is sent as -1 and false as 0.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030008)]
        public virtual extern int OpenMovieWindow([In, MarshalAs(UnmanagedType.BStr)] string sFileName, [In] bool bNewWindow);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030009)]
        public virtual extern int MinimizeMovie();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000a)]
        public virtual extern int PlayMovie();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000b)]
        public virtual extern int HideMovie();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000c)]
        public virtual extern int ShowMovie();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000d)]
        public virtual extern int RestoreMovie();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000e)]
        public virtual extern int StopMovie();
        /// <summary>
        /// wLeft and wTop are only copied in, but wWidth and wHeight are In, Out ref values. The
        /// caller's variables are sent to the control and then overwritten with what it writes
        /// back. C# needs them assigned first: with int w = 0, h = 0 passed in, w and h hold the
        /// control's values after the call, and the int result is separate from both.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003000f)]
        public virtual extern int ExtractCurrentMovieSize([In] int wLeft, [In] int wTop, [In, Out] ref int wWidth, [In, Out] ref int wHeight);
        /// <summary>
        /// This uses the same in-and-out pattern as the call above but takes no position, so only
        /// the two ref sizes travel both ways.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030010)]
        public virtual extern int ExtractDefaultMovieSize([In, Out] ref int wWidth, [In, Out] ref int wHeight);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030011)]
        public virtual extern int GetBitsPerPixel();
        /// <summary>
        /// Methods that return text mark the return as a BSTR. The marshaller copies it into a
        /// managed string and releases the BSTR, so callers have nothing to free, and a null BSTR
        /// arrives as null.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030012)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetMovieInput();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030013)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetMovieOutput();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030014)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetAudioStatus();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030015)]
        public virtual extern int SizeLocateMovie([In] int Left, [In] int Top, [In] int Width, [In] int Height);
        /// <summary>
        /// The bool result has no MarshalAs, so it uses the COM default VARIANT_BOOL. A zero from
        /// the control reads as false and any other value as true.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030016)]
        public virtual extern bool IsMoviePlaying();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030017)]
        public virtual extern bool IsMoviePaused();
        /// <summary>
        /// lErr is both ref and Optional. The variable passed in may be overwritten by the control,
        /// while the text comes back separately as the BSTR result.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030018)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string CheckError([In, Out, Optional] ref int lErr);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030019)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetDeviceName();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003001a)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetDeviceVersion();
        /// <summary>
        /// This frame-rate reading and the one below both come back as int, so managed callers see
        /// whole numbers only.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003001b)]
        public virtual extern int GetNominalFrameRate();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003001c)]
        public virtual extern int GetFramePerSecRate();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003001d)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetCurrentSize();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003001e)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetDefaultSize();
        /// <summary>
        /// Length is offered in three units by this call and the next two: frames, milliseconds and
        /// seconds. Each has its own DispId, and no conversion between them happens in this class.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003001f)]
        public virtual extern int GetLengthInFrames();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030020)]
        public virtual extern int GetLengthInMS();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030021)]
        public virtual extern int PlayFullScreen();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030022)]
        public virtual extern int GetLengthInSec();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030023)]
        public virtual extern int SetVideoOff();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030024)]
        public virtual extern int SetVideoOn();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030025)]
        public virtual extern int PauseMovie();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030026)]
        public virtual extern int ResumeMovie();
        /// <summary>
        /// Position comes in the same three units here, in GetPositionInFrames and in
        /// GetPositionInSec. A caller that compares position with length must use one unit for
        /// both, for example GetPositionInMS with GetLengthInMS.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030027)]
        public virtual extern int GetPositionInMS();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030028)]
        public virtual extern int GetRate();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030029)]
        public virtual extern int GetPositionInFrames();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003002a)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetStatus();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003002b)]
        public virtual extern int CloseMovie();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003002c)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetFormatPosition();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003002d)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetFormatLength();
        /// <summary>
        /// Volume is read as one int here and per channel through GetLeftVolume and GetRightVolume.
        /// It is written with SetVolume, SetLeftVolume and SetRightVolume, and no range check is
        /// made on the managed side.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003002f)]
        public virtual extern int GetVolume();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030030)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetVideoStatus();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030031)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string GetTimeFormat();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030032)]
        public virtual extern int GetLeftVolume();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030033)]
        public virtual extern int GetPositionInSec();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030034)]
        public virtual extern int GetRightVolume();
        /// <summary>
        /// Audio has an overall switch in this call and SetAudioOn, and per-channel switches in
        /// SetLeftOff, SetRightOff, SetLeftOn and SetRightOn. Each is its own call with no
        /// argument.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030035)]
        public virtual extern int SetAudioOff();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030036)]
        public virtual extern int SetAudioOn();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030037)]
        public virtual extern int SetLeftOff();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030038)]
        public virtual extern int SetRightOff();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030039)]
        public virtual extern int SetLeftOn();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003003a)]
        public virtual extern int SetRightOn();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003003b)]
        public virtual extern int SetDoorOpen();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003003c)]
        public virtual extern int SetDoorClosed();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003003d)]
        public virtual extern int SetVolume([In] int lValue);
        /// <summary>
        /// The parameter is named lSecond, so the position is given in seconds. That differs from
        /// the millisecond and frame variants of the rewind and forward calls below.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003003e)]
        public virtual extern int SetPositionTo([In] int lSecond);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003003f)]
        public virtual extern int RestartMovie();
        /// <summary>
        /// Rewind and forward each come in millisecond, frame and second forms. Every count is a
        /// plain int passed by value, and no unit conversion happens in this class.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030040)]
        public virtual extern int RewindByMS([In] int numMS);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030041)]
        public virtual extern int RewindByFrames([In] int numFrames);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030042)]
        public virtual extern int RewindBySeconds([In] int numSec);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030043)]
        public virtual extern int ForwardByFrames([In] int numFrames);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030044)]
        public virtual extern int ForwardByMS([In] int numMS);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030045)]
        public virtual extern int ForwardBySeconds([In] int numSec);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030046)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string CheckDeviceReady();
        /// <summary>
        /// Speed, like the volume setters below, is sent as a bare int, so any limit on it is
        /// enforced by the control, not here.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030047)]
        public virtual extern int SetSpeed([In] int value);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030048)]
        public virtual extern int SetLeftVolume([In] int value);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x60030049)]
        public virtual extern int SetRightVolume([In] int value);
        /// <summary>
        /// Takes a whole number of seconds and returns the control's text for it. No formatting is
        /// done on the managed side.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6003004b)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string SecondsAsTimeString([In] int wSeconds);

        // Events, joined through __cVideoPlayer_EventProvider
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void add_Error(__cVideoPlayer_ErrorEventHandler handler);
        /// <summary>
        /// Each add_ accessor has a matching remove_ accessor. A handler attached with add_Error
        /// stays attached until it is passed to remove_Error.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void remove_Error(__cVideoPlayer_ErrorEventHandler handler);
        /// <summary>
        /// Every event has its own handler type, so a handler for one event cannot be given to
        /// another event's accessor, and the compiler rejects the mismatch.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void add_OpenMedia(__cVideoPlayer_OpenMediaEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void remove_OpenMedia(__cVideoPlayer_OpenMediaEventHandler handler);
        /// <summary>
        /// Play and StopPlay are separate events, so code that tracks both the start and the end of
        /// playback needs a handler on each.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void add_Play(__cVideoPlayer_PlayEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void remove_Play(__cVideoPlayer_PlayEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void add_StopPlay(__cVideoPlayer_StopPlayEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void remove_StopPlay(__cVideoPlayer_StopPlayEventHandler handler);
        /// <summary>
        /// Pause and UnPause are likewise separate, so listening for both takes two add_ calls and
        /// later two remove_ calls.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void add_Pause(__cVideoPlayer_PauseEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void remove_Pause(__cVideoPlayer_PauseEventHandler handler);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void add_UnPause(__cVideoPlayer_UnPauseEventHandler handler);
        /// <summary>
        /// This is the last accessor pair. A new event added to the control would need its own
        /// handler type and its own add_ and remove_ pair here.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void remove_UnPause(__cVideoPlayer_UnPauseEventHandler handler);
    }
}
