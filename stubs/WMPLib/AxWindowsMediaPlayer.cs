// Stand-in for the ActiveX wrapper of Windows Media Player (AxWMPLib.AxWindowsMediaPlayer),
// which cannot be had here. A device that plays nothing: it shows the file name of the current
// playlist's media and whether it is stopped (its Text holds what it shows), and nothing once
// the playlist is empty.
using System;
using System.ComponentModel;
using System.Drawing;
using System.IO;
using System.Windows.Forms;
using WMPLib;

namespace AxWMPLib
{
    public class AxWindowsMediaPlayer : Control, ISupportInitialize
    {
        private IWMPPlaylist current;
        private bool stopped = true;

        public AxWindowsMediaPlayer()
        {
            SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer, true);
            BackColor = Color.Black;
            ForeColor = Color.White;
            Ctlcontrols = new PlayerControls(this);
            currentPlaylist = new Playlist("");
        }

        public void BeginInit() { }
        public void EndInit() { }

        // Kept as set; this stand-in needs no saved state.
        public AxHost.State OcxState { get; set; }

        public ContainerControl ContainingControl { get; set; }

        public IWMPControls Ctlcontrols { get; }

        public IWMPPlaylist currentPlaylist
        {
            get { return current; }
            set
            {
                if (current is Playlist old) old.Changed -= PlaylistChanged;
                current = value ?? new Playlist("");
                if (current is Playlist now) now.Changed += PlaylistChanged;
                // Like the real player, a new playlist starts playing (this one makes no sound).
                stopped = false;
                ShowState();
            }
        }

        public IWMPPlaylist newPlaylist(string bstrName, string bstrURL)
        {
            if (!string.IsNullOrEmpty(bstrURL))
                throw new NotSupportedException("This stand-in reads no playlist files.");
            return new Playlist(bstrName);
        }

        public IWMPMedia newMedia(string bstrURL)
        {
            return new Media(bstrURL);
        }

        private void PlaylistChanged(object sender, EventArgs e)
        {
            ShowState();
        }

        private void ShowState()
        {
            var list = current as Playlist;
            var media = list != null && list.Items.Count > 0 ? list.Items[0] as Media : null;
            if (media == null)
                Text = "";
            else
                Text = Path.GetFileName(media.Url.Replace('\\', '/')) + "\n" + (stopped ? "Stopped" : "Playing");
            Invalidate();
        }

        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, ForeColor,
                TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter | TextFormatFlags.WordBreak);
        }

        private sealed class PlayerControls : IWMPControls
        {
            private readonly AxWindowsMediaPlayer player;
            internal PlayerControls(AxWindowsMediaPlayer player) { this.player = player; }

            public void stop()
            {
                player.stopped = true;
                player.ShowState();
            }
        }
    }
}
