// Stand-in for the Windows Media Player ActiveX control wrapper (AxWMPLib.AxWindowsMediaPlayer): the
// members 020 (frmEBVoter, MediaViewer) calls. ActiveX cannot be hosted here, so it is a plain Control: it keeps
// the URL and the play state the controls set, and shows the URL instead of the video. The position is a clock
// that runs at the set rate while playing.
using System;
using System.Drawing;
using System.Windows.Forms;
using WMPLib;

namespace AxWMPLib
{
    public class AxWindowsMediaPlayer : Control
    {
        private string mURL = "";
        private WMPPlayState mPlayState = WMPPlayState.wmppsStopped;
        private readonly Controls mControls;
        private readonly Settings mSettings = new Settings();
        private double mPosition;
        private DateTime mPlayingSince;

        public AxWindowsMediaPlayer()
        {
            mControls = new Controls(this);
            BackColor = Color.Black;
            ForeColor = Color.White;
            SetStyle(ControlStyles.ResizeRedraw, true);
        }

        public string URL
        {
            get { return mURL; }
            set
            {
                // Setting the URL stops and rewinds here; the real control, with
                // settings.autoStart true by default, begins playing the new media.
                mURL = value ?? "";
                mPlayState = WMPPlayState.wmppsStopped;
                mPosition = 0;
                Invalidate();
            }
        }

        public bool stretchToFit { get; set; }

        /// <summary>
        /// Only stopped, paused and playing occur here, not the real control's transitional states.
        /// </summary>
        public WMPPlayState playState { get { return mPlayState; } }

        public IWMPControls Ctlcontrols { get { return mControls; } }

        public IWMPSettings settings { get { return mSettings; } }

        private double Position
        {
            get
            {
                if (mPlayState != WMPPlayState.wmppsPlaying) return mPosition;
                // Nothing bounds this clock, so playback never ends here; the real control reaches
                // media ended when the file finishes.
                return mPosition + (DateTime.UtcNow - mPlayingSince).TotalSeconds * mSettings.rate;
            }
            set
            {
                mPosition = Math.Max(0, value);
                mPlayingSince = DateTime.UtcNow;
            }
        }

        private class Settings : IWMPSettings
        {
            private double mRate = 1;
            public double rate { get { return mRate; } set { mRate = value > 0 ? value : 1; } }
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            TextRenderer.DrawText(e.Graphics, mURL, Font, ClientRectangle, ForeColor,
                TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter | TextFormatFlags.WordBreak);
        }

        private class Controls : IWMPControls
        {
            private readonly AxWindowsMediaPlayer mPlayer;

            internal Controls(AxWindowsMediaPlayer player)
            {
                mPlayer = player;
            }

            public void play()
            {
                if (mPlayer.mURL.Length == 0 || mPlayer.mPlayState == WMPPlayState.wmppsPlaying) return;
                mPlayer.mPlayingSince = DateTime.UtcNow;
                mPlayer.mPlayState = WMPPlayState.wmppsPlaying;
            }

            public void stop()
            {
                mPlayer.mPlayState = WMPPlayState.wmppsStopped;
                mPlayer.mPosition = 0;
            }

            public void pause()
            {
                if (mPlayer.mPlayState != WMPPlayState.wmppsPlaying) return;
                mPlayer.mPosition = mPlayer.Position;
                mPlayer.mPlayState = WMPPlayState.wmppsPaused;
            }

            public double currentPosition
            {
                get { return mPlayer.Position; }
                set { mPlayer.Position = value; }
            }
        }
    }
}
