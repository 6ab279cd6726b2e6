// Stand-in for AxWMPLib.AxWindowsMediaPlayer, the Windows Forms wrapper (AxInterop.WMPLib) of the
// Windows Media Player ActiveX control, which needs COM and Windows. It cannot decode media: given
// a URL it opens the file (the player's Transitioning state, then Playing, as the control does on
// autoStart) and shows its name and a Stop button, whose click stops the playback (Stopped), as the
// control's own Stop button does; a file that does not exist is a media error (Ready). Each change
// raises PlayStateChange with the control's state numbers (1 Stopped, 3 Playing, 9 Transitioning,
// 10 Ready). Only the members the program uses.
using System;
using System.ComponentModel;
using System.Drawing;
using System.IO;
using System.Windows.Forms;

namespace AxWMPLib
{
    public class _WMPOCXEvents_PlayStateChangeEvent
    {
        public int newState;
        public _WMPOCXEvents_PlayStateChangeEvent(int newState) { this.newState = newState; }
    }

    public delegate void _WMPOCXEvents_PlayStateChangeEventHandler(object sender, _WMPOCXEvents_PlayStateChangeEvent e);

    public class AxWindowsMediaPlayer : Control, ISupportInitialize
    {
        readonly Label media = new Label { Dock = DockStyle.Fill, TextAlign = ContentAlignment.MiddleCenter, ForeColor = Color.White, BackColor = Color.Black };
        readonly Button stop = new Button { Text = "■", Dock = DockStyle.Bottom, Height = 28, Enabled = false };
        string url;

        public AxWindowsMediaPlayer()
        {
            Controls.Add(media);
            Controls.Add(stop);
            stop.Click += (s, e) => Stop();
        }

        /// <summary>The state kept by the designer for the ActiveX control (not used here).</summary>
        public AxHost.State OcxState { get; set; }

        /// <summary>The state of the playback: 0 undefined, 1 stopped, 3 playing, 9 transitioning, 10 ready.</summary>
        public int playState { get; private set; }

        public event _WMPOCXEvents_PlayStateChangeEventHandler PlayStateChange;

        /// <summary>The media to play; setting it starts the playback.</summary>
        public string URL
        {
            get { return url ?? string.Empty; }
            set
            {
                url = value;
                media.Text = Path.GetFileName(url ?? string.Empty);
                ChangeState(9);
                if (!string.IsNullOrEmpty(url) && File.Exists(url))
                {
                    stop.Enabled = true;
                    ChangeState(3);
                }
                else
                {
                    stop.Enabled = false;
                    ChangeState(10);
                }
            }
        }

        void Stop()
        {
            stop.Enabled = false;
            ChangeState(1);
        }

        void ChangeState(int state)
        {
            playState = state;
            PlayStateChange?.Invoke(this, new _WMPOCXEvents_PlayStateChangeEvent(state));
        }

        public void BeginInit() { }
        public void EndInit() { }
    }
}
