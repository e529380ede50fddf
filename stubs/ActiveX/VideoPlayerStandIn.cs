// Stand-in for the player ActiveX control (CLSID 06752441-5E1E-45F6-9D05-3535E2BA6FD4), a device
// and renderer that can't be had here. It draws no picture and plays no sound: it keeps the state
// that callers read, computed from the AVI file's header and the clock, and raises the control's
// events on its connection point.
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using MetadataExtractor;
using MetadataExtractor.Formats.Avi;

namespace Video_Player_ActiveX
{
    [Guid("06752441-5E1E-45F6-9D05-3535E2BA6FD4")]
    [ProgId("Video_Player_ActiveX.cVideoPlayer")]
    [ClassInterface(ClassInterfaceType.None)]
    public class VideoPlayerStandIn : cVideoPlayer, IConnectionPointContainer
    {
        public const int ErrFileNotFound = 1, ErrNotPlayable = 2, ErrNoMovie = 3, ErrNotSupported = 4;

        private static readonly string[] Messages =
        {
            "No error.",
            "The file was not found.",
            "The file is not a playable AVI movie.",
            "No movie is open.",
            "The avivideo device does not support this command."
        };

        private readonly EventPoint point = new EventPoint();
        private readonly __cVideoPlayer_Event provider;
        private string key;
        private bool open;
        private string state = "Stopped", windowState = "Shown";
        private double fps, positionMs;
        private int lengthMs, defaultWidth, defaultHeight, width, height, speed = 1000;
        private DateTime since;
        private int volume = 1000, leftVolume = 1000, rightVolume = 1000;
        private bool leftOn = true, rightOn = true, audioOn = true, videoOn = true;

        /// <summary>
        /// As the runtime does for a real control, the event interface's members go to the
        /// provider that [ComEventInterface] names, with this control as its container.
        /// </summary>
        public VideoPlayerStandIn()
        {
            Type type = typeof(__cVideoPlayer_Event).GetCustomAttribute<ComEventInterfaceAttribute>().EventProvider;
            provider = (__cVideoPlayer_Event)Activator.CreateInstance(type, this);
        }

        public int Error { get; set; }

        public string Filename { get; set; }

        private int Result(int code)
        {
            Error = code;
            return code;
        }

        private void Raise(Action<__cVideoPlayer> call)
        {
            foreach (__cVideoPlayer sink in point.Sinks)
            {
                call(sink);
            }
        }

        /// <summary>
        /// Moves the position on with the clock while playing; at the end the movie stops and
        /// StopPlay is raised.
        /// </summary>
        private double Advance()
        {
            if (state == "Playing")
            {
                DateTime now = DateTime.UtcNow;
                positionMs = Math.Min(lengthMs, positionMs + (now - since).TotalMilliseconds * speed / 1000);
                since = now;
                if (positionMs >= lengthMs)
                {
                    state = "Stopped";
                    Raise(s => s.StopPlay());
                }
            }
            return positionMs;
        }

        private int Seek(double ms)
        {
            if (!open)
            {
                return Result(ErrNoMovie);
            }
            Advance();
            positionMs = Math.Max(0, Math.Min(lengthMs, ms));
            since = DateTime.UtcNow;
            return Result(0);
        }

        private int Play(Action<__cVideoPlayer> raised)
        {
            if (!open)
            {
                return Result(ErrNoMovie);
            }
            Advance();
            since = DateTime.UtcNow;
            state = "Playing";
            Raise(raised);
            return Result(0);
        }

        private int Open(string file)
        {
            CloseMovie();
            Raise(s => s.OpenMedia(ref file));
            int code = ErrFileNotFound;
            if (File.Exists(file))
            {
                try
                {
                    AviDirectory avi = AviMetadataReader.ReadMetadata(file).OfType<AviDirectory>().First();
                    fps = avi.GetDouble(AviDirectory.TagFramesPerSecond);
                    lengthMs = (int)TimeSpan.Parse(avi.GetString(AviDirectory.TagDuration)).TotalMilliseconds;
                    width = defaultWidth = avi.GetInt32(AviDirectory.TagWidth);
                    height = defaultHeight = avi.GetInt32(AviDirectory.TagHeight);
                    open = true;
                    return Result(0);
                }
                catch (Exception)
                {
                    code = ErrNotPlayable;
                }
            }
            Raise(s => s.Error(code, Messages[code]));
            return Result(code);
        }

        public int Init(string sKey)
        {
            key = sKey;
            return Result(0);
        }

        public int DeInit()
        {
            CloseMovie();
            return Result(0);
        }

        public int OpenMovie() => Open(Filename);

        public int OpenMovieWindow(string sFileName, bool bNewWindow) => Open(sFileName);

        public int CloseMovie()
        {
            int code = open ? 0 : ErrNoMovie;
            open = false;
            state = "Stopped";
            positionMs = lengthMs = 0;
            return Result(code);
        }

        public int PlayMovie() => Play(s => s.Play());

        public int PlayFullScreen()
        {
            windowState = "FullScreen";
            return Play(s => s.Play());
        }

        public int RestartMovie()
        {
            Seek(0);
            return Play(s => s.Play());
        }

        public int PauseMovie()
        {
            if (!open)
            {
                return Result(ErrNoMovie);
            }
            Advance();
            if (state == "Playing")
            {
                state = "Paused";
                Raise(s => s.Pause());
            }
            return Result(0);
        }

        public int ResumeMovie()
        {
            if (Advance() >= lengthMs)
            {
                positionMs = 0;
            }
            return state == "Playing" ? Result(0) : Play(s => s.UnPause());
        }

        public int StopMovie()
        {
            if (!open)
            {
                return Result(ErrNoMovie);
            }
            Advance();
            state = "Stopped";
            Raise(s => s.StopPlay());
            return Result(0);
        }

        public string GetStatus()
        {
            Advance();
            return state;
        }

        public bool IsMoviePlaying() => GetStatus() == "Playing";

        public bool IsMoviePaused() => GetStatus() == "Paused";

        public string CheckDeviceReady() => open ? "true" : "false";

        public string CheckError(ref int lErr)
        {
            if (lErr == 0)
            {
                lErr = Error;
            }
            return lErr >= 0 && lErr < Messages.Length ? Messages[lErr] : "Unknown error.";
        }

        public int GetPositionInMS() => (int)Advance();

        public int GetPositionInSec() => (int)(Advance() / 1000);

        public int GetPositionInFrames() => (int)(Advance() * fps / 1000);

        public int GetLengthInMS() => lengthMs;

        public int GetLengthInSec() => lengthMs / 1000;

        public int GetLengthInFrames() => (int)(lengthMs * fps / 1000);

        public string GetTimeFormat() => "milliseconds";

        public string GetFormatPosition() => GetPositionInMS().ToString();

        public string GetFormatLength() => lengthMs.ToString();

        public int SetPositionTo(int lSecond) => Seek(lSecond * 1000.0);

        public int StepFrames(int value) => Seek(Advance() + value * 1000 / fps);

        public int RewindByMS(int numMS) => Seek(Advance() - numMS);

        public int RewindByFrames(int numFrames) => StepFrames(-numFrames);

        public int RewindBySeconds(int numSec) => Seek(Advance() - numSec * 1000.0);

        public int ForwardByMS(int numMS) => Seek(Advance() + numMS);

        public int ForwardByFrames(int numFrames) => StepFrames(numFrames);

        public int ForwardBySeconds(int numSec) => Seek(Advance() + numSec * 1000.0);

        public string SecondsAsTimeString(int wSeconds) => string.Format("{0}:{1:00}:{2:00}", wSeconds / 3600, wSeconds / 60 % 60, wSeconds % 60);

        public int SetSpeed(int value)
        {
            Advance();
            speed = value;
            return Result(0);
        }

        public int GetRate() => speed;

        public int GetNominalFrameRate() => (int)Math.Round(fps);

        public int GetFramePerSecRate() => (int)Math.Round(fps);

        public string GetDeviceName() => "avivideo";

        public string GetDeviceVersion() => GetType().Assembly.GetName().Version.ToString();

        public int SizeLocateMovie(int Left, int Top, int Width, int Height)
        {
            if (!open)
            {
                return Result(ErrNoMovie);
            }
            width = Width;
            height = Height;
            return Result(0);
        }

        public int ExtractCurrentMovieSize(int wLeft, int wTop, ref int wWidth, ref int wHeight)
        {
            wWidth = width;
            wHeight = height;
            return Result(open ? 0 : ErrNoMovie);
        }

        public int ExtractDefaultMovieSize(ref int wWidth, ref int wHeight)
        {
            wWidth = defaultWidth;
            wHeight = defaultHeight;
            return Result(open ? 0 : ErrNoMovie);
        }

        public string GetCurrentSize() => width + "x" + height;

        public string GetDefaultSize() => defaultWidth + "x" + defaultHeight;

        public int RestoreSizeDefault() => SizeLocateMovie(0, 0, defaultWidth, defaultHeight);

        private int Window(string value)
        {
            windowState = value;
            return Result(open ? 0 : ErrNoMovie);
        }

        public int MinimizeMovie() => Window("Minimized");

        public int HideMovie() => Window("Hidden");

        public int ShowMovie() => Window("Shown");

        public int RestoreMovie() => Window("Restored");

        public int SetVolume(int lValue)
        {
            volume = leftVolume = rightVolume = lValue;
            return Result(0);
        }

        public int GetVolume() => audioOn ? volume : 0;

        public int SetLeftVolume(int value)
        {
            leftVolume = value;
            return Result(0);
        }

        public int SetRightVolume(int value)
        {
            rightVolume = value;
            return Result(0);
        }

        public int GetLeftVolume() => audioOn && leftOn ? leftVolume : 0;

        public int GetRightVolume() => audioOn && rightOn ? rightVolume : 0;

        private int Switch(ref bool flag, bool value)
        {
            flag = value;
            return Result(0);
        }

        public int SetAudioOff() => Switch(ref audioOn, false);

        public int SetAudioOn() => Switch(ref audioOn, true);

        public int SetVideoOff() => Switch(ref videoOn, false);

        public int SetVideoOn() => Switch(ref videoOn, true);

        public int SetLeftOff() => Switch(ref leftOn, false);

        public int SetLeftOn() => Switch(ref leftOn, true);

        public int SetRightOff() => Switch(ref rightOn, false);

        public int SetRightOn() => Switch(ref rightOn, true);

        public string GetAudioStatus() => audioOn ? "On" : "Off";

        public string GetVideoStatus() => videoOn ? "On" : "Off";

        public int GetBitsPerPixel() => Result(ErrNotSupported);

        public string GetMovieInput() => Result(ErrNotSupported).ToString();

        public string GetMovieOutput() => Result(ErrNotSupported).ToString();

        public int SetDoorOpen() => Result(ErrNotSupported);

        public int SetDoorClosed() => Result(ErrNotSupported);

        public void add_Error(__cVideoPlayer_ErrorEventHandler handler) => provider.add_Error(handler);

        public void remove_Error(__cVideoPlayer_ErrorEventHandler handler) => provider.remove_Error(handler);

        public void add_OpenMedia(__cVideoPlayer_OpenMediaEventHandler handler) => provider.add_OpenMedia(handler);

        public void remove_OpenMedia(__cVideoPlayer_OpenMediaEventHandler handler) => provider.remove_OpenMedia(handler);

        public void add_Play(__cVideoPlayer_PlayEventHandler handler) => provider.add_Play(handler);

        public void remove_Play(__cVideoPlayer_PlayEventHandler handler) => provider.remove_Play(handler);

        public void add_StopPlay(__cVideoPlayer_StopPlayEventHandler handler) => provider.add_StopPlay(handler);

        public void remove_StopPlay(__cVideoPlayer_StopPlayEventHandler handler) => provider.remove_StopPlay(handler);

        public void add_Pause(__cVideoPlayer_PauseEventHandler handler) => provider.add_Pause(handler);

        public void remove_Pause(__cVideoPlayer_PauseEventHandler handler) => provider.remove_Pause(handler);

        public void add_UnPause(__cVideoPlayer_UnPauseEventHandler handler) => provider.add_UnPause(handler);

        public void remove_UnPause(__cVideoPlayer_UnPauseEventHandler handler) => provider.remove_UnPause(handler);

        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP)
        {
            if (riid != typeof(__cVideoPlayer).GUID)
            {
                throw new COMException("No connection point for that interface.", unchecked((int)0x80040200));
            }
            ppCP = point;
        }

        /// <summary>
        /// IConnectionPointContainer.EnumConnectionPoints in COM returns an enumerator over the
        /// container's connection points. This stub throws, so its only connection point can be
        /// reached only through FindConnectionPoint.
        /// </summary>
        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum) => throw new NotImplementedException();

        /// <summary>
        /// The one connection point, for __cVideoPlayer: every advised sink gets each event, in
        /// the order they were advised.
        /// </summary>
        private sealed class EventPoint : IConnectionPoint
        {
            private readonly SortedDictionary<int, __cVideoPlayer> sinks = new SortedDictionary<int, __cVideoPlayer>();
            private int lastCookie;

            public List<__cVideoPlayer> Sinks => sinks.Values.ToList();

            public void Advise(object pUnkSink, out int pdwCookie)
            {
                pdwCookie = ++lastCookie;
                // A sink that does not implement __cVideoPlayer makes this cast throw
                // InvalidCastException, whereas IConnectionPoint.Advise in COM queries the sink
                // for the outgoing interface and returns CONNECT_E_CANNOTCONNECT.
                sinks.Add(pdwCookie, (__cVideoPlayer)pUnkSink);
            }

            /// <summary>
            /// An unknown or already removed cookie is silently ignored here, whereas
            /// IConnectionPoint.Unadvise in COM reports it as a failure (CONNECT_E_NOCONNECTION).
            /// </summary>
            public void Unadvise(int dwCookie) => sinks.Remove(dwCookie);

            /// <summary>
            /// IConnectionPoint.GetConnectionInterface in COM gives back the IID of the point's
            /// outgoing interface. This stub throws instead, and so do GetConnectionPointContainer
            /// and EnumConnections below, which in COM return the owning container and an
            /// enumerator of the current connections.
            /// </summary>
            public void GetConnectionInterface(out Guid pIID) => throw new NotImplementedException();

            public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC) => throw new NotImplementedException();

            public void EnumConnections(out IEnumConnections ppEnum) => throw new NotImplementedException();
        }
    }
}
