/*
 * Declares the player's dispatch-only event interface: six notifications, each with its own
 * DispId, that a sink object implements so that the player's Error, OpenMedia, Play, StopPlay,
 * Pause and UnPause events reach managed code.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace Video_Player_ActiveX
{
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FNonExtensible | TypeLibTypeFlags.FDispatchable)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    [Guid("8873B79E-E7B2-41E9-BFAD-4559F5BCDC49")]
    public interface __cVideoPlayer
    {
        /// <summary>
        /// Calls arrive through IDispatch by DispId, so these numbers, not the method names, must
        /// match the player's; the error number and message are passed in only.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(1)]
        void Error(
            [In] int lErrNumber,
            [In] [MarshalAs(UnmanagedType.BStr)] string sErrMessage);

        /// <summary>
        /// The media path is passed by reference in and out, so a handler may replace it and the
        /// new string is marshalled back as a BSTR.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(2)]
        void OpenMedia([In][Out][MarshalAs(UnmanagedType.BStr)] ref string sMediaFile);

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(3)]
        void Play();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(4)]
        void StopPlay();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(5)]
        void Pause();

        [MethodImpl(MethodImplOptions.InternalCall | MethodImplOptions.PreserveSig)]
        [DispId(6)]
        void UnPause();
    }
}
