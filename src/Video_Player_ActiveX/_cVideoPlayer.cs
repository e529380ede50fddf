/*
 * Declares the managed view of a native COM video player interface so .NET code can call it
 * through a runtime callable wrapper. No member has a managed body; the runtime forwards each call
 * to the COM object, by vtable slot for early-bound callers or through IDispatch with the member's
 * DispId for late-bound ones. Strings cross the boundary as BSTRs, and most members hand back an
 * int produced by the native side. Any needed order of calls and the meaning of each returned
 * value are set by the native component, not by this declaration.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Video_Player_ActiveX
{
    /// <summary>
    /// The dual flag exposes every member both through the vtable and through IDispatch, and
    /// nonextensible means the dispatch set cannot grow at run time. Early-bound calls on a
    /// ComImport interface use member position, so declaration order must match the native vtable
    /// order; reordering, adding or removing a member would send calls to the wrong native
    /// function.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDual | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    [Guid("F4AFE647-BAE1-401D-9385-3AFAFE964464")]
    [ComImport]
    public interface _cVideoPlayer
    {
        /// <summary>
        /// Property accessors take separate vtable slots, getter first and setter next, in the
        /// order declared here.
        /// </summary>
        [DispId(1073938436)]
        int Error
        {
            // InternalCall marks an accessor with no IL body, so the runtime supplies a COM call
            // in its place.
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }
        [DispId(1073938437)]
        string Filename
        {
            // The marshaler copies the returned BSTR into a managed string and frees the native
            // BSTR after copying.
            [MethodImpl(MethodImplOptions.InternalCall)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            // The In setter only sends the string into the native object and reads nothing back
            // from it.
            [MethodImpl(MethodImplOptions.InternalCall)]
            [param: In]
            [param: MarshalAs(UnmanagedType.BStr)]
            set;
        }
        /// <summary>
        /// Without PreserveSig, each member's native signature returns an HRESULT; a failure
        /// HRESULT is thrown as a COMException, and the int seen here is the native out-value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809345)]
        int Init([In][Optional][MarshalAs(UnmanagedType.BStr)] string sKey);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809346)]
        int DeInit();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809347)]
        int StepFrames([In] int value);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809348)]
        int RestoreSizeDefault();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809349)]
        int OpenMovie();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809352)]
        int OpenMovieWindow([In][MarshalAs(UnmanagedType.BStr)] string sFileName, [In] bool bNewWindow);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809353)]
        int MinimizeMovie();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809354)]
        int PlayMovie();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809355)]
        int HideMovie();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809356)]
        int ShowMovie();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809357)]
        int RestoreMovie();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809358)]
        int StopMovie();
        /// <summary>
        /// wLeft and wTop travel by value, while wWidth and wHeight are copied in and back out, so
        /// the caller must initialize both variables, which the native side may overwrite.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809359)]
        int ExtractCurrentMovieSize([In] int wLeft, [In] int wTop, [In][Out] ref int wWidth, [In][Out] ref int wHeight);
        /// <summary>
        /// Both ref parameters are marshaled in each direction, so the values the caller passes in
        /// are visible to the native side before any results replace them.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809360)]
        int ExtractDefaultMovieSize([In][Out] ref int wWidth, [In][Out] ref int wHeight);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809361)]
        int GetBitsPerPixel();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809362)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetMovieInput();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809363)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetMovieOutput();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809364)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetAudioStatus();
        /// <summary>
        /// All four ints go to the native side by value as signed 32-bit integers; any range
        /// checking takes place in native code.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809365)]
        int SizeLocateMovie([In] int Left, [In] int Top, [In] int Width, [In] int Height);
        /// <summary>
        /// A bool return is read as VARIANT_BOOL by default, and any nonzero value is returned to
        /// the caller as true.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809366)]
        bool IsMoviePlaying();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809367)]
        bool IsMoviePaused();
        /// <summary>
        /// lErr is both optional and passed by reference, so a late-bound caller may omit it and an
        /// early-bound caller's variable may come back changed after the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809368)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string CheckError([In][Out][Optional] ref int lErr);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809369)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetDeviceName();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809370)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetDeviceVersion();
        /// <summary>
        /// The int results here and in the getters below come from the native out-value; this
        /// declaration applies no unit or scale to them.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809371)]
        int GetNominalFrameRate();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809372)]
        int GetFramePerSecRate();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809373)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetCurrentSize();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809374)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetDefaultSize();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809375)]
        int GetLengthInFrames();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809376)]
        int GetLengthInMS();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809377)]
        int PlayFullScreen();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809378)]
        int GetLengthInSec();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809379)]
        int SetVideoOff();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809380)]
        int SetVideoOn();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809381)]
        int PauseMovie();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809382)]
        int ResumeMovie();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809383)]
        int GetPositionInMS();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809384)]
        int GetRate();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809385)]
        int GetPositionInFrames();
        /// <summary>
        /// Like every BStr return, the marshaler returns this status text as a new managed string.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809386)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetStatus();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809387)]
        int CloseMovie();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809388)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetFormatPosition();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809389)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetFormatLength();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809391)]
        int GetVolume();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809392)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetVideoStatus();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809393)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetTimeFormat();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809394)]
        int GetLeftVolume();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809395)]
        int GetPositionInSec();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809396)]
        int GetRightVolume();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809397)]
        int SetAudioOff();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809398)]
        int SetAudioOn();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809399)]
        int SetLeftOff();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809400)]
        int SetRightOff();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809401)]
        int SetLeftOn();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809402)]
        int SetRightOn();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809403)]
        int SetDoorOpen();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809404)]
        int SetDoorClosed();
        /// <summary>
        /// Each int argument to the setters below is passed by value unchanged, so a negative or
        /// very large number reaches the native object as it stands.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809405)]
        int SetVolume([In] int lValue);
        /// <summary>
        /// lSecond is a signed 32-bit value; this declaration does not limit it to the movie's
        /// length.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809406)]
        int SetPositionTo([In] int lSecond);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809407)]
        int RestartMovie();
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809408)]
        int RewindByMS([In] int numMS);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809409)]
        int RewindByFrames([In] int numFrames);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809410)]
        int RewindBySeconds([In] int numSec);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809411)]
        int ForwardByFrames([In] int numFrames);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809412)]
        int ForwardByMS([In] int numMS);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809413)]
        int ForwardBySeconds([In] int numSec);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809414)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string CheckDeviceReady();
        /// <summary>
        /// value is sent unchanged; its unit and allowed range are set by the native object.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809415)]
        int SetSpeed([In] int value);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809416)]
        int SetLeftVolume([In] int value);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809417)]
        int SetRightVolume([In] int value);
        /// <summary>
        /// wSeconds is passed by value, and the native side builds the formatted text that returns
        /// as a managed string.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1610809419)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string SecondsAsTimeString([In] int wSeconds);
    }
}
