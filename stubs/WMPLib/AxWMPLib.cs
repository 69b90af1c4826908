// Stand-in for the Windows Media Player ActiveX control wrapper (AxWMPLib.AxWindowsMediaPlayer): the
// members 020 (frmEBVoter) calls. ActiveX cannot be hosted here, so it is a plain Control: it keeps the
// URL and the play state the controls set, and shows the URL instead of the video.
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
                mURL = value ?? "";
                mPlayState = WMPPlayState.wmppsStopped;
                Invalidate();
            }
        }

        public bool stretchToFit { get; set; }

        public WMPPlayState playState { get { return mPlayState; } }

        public IWMPControls Ctlcontrols { get { return mControls; } }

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
                if (mPlayer.mURL.Length > 0) mPlayer.mPlayState = WMPPlayState.wmppsPlaying;
            }

            public void stop()
            {
                mPlayer.mPlayState = WMPPlayState.wmppsStopped;
            }
        }
    }
}
