// Stand-in for Windows Media Player's COM interop assembly (WMPLib), which cannot be had here.
// Only what DMap calls: a playlist really holds its media; the controls only stop.
using System;
using System.Collections.Generic;

namespace WMPLib
{
    public interface IWMPMedia
    {
    }

    public interface IWMPPlaylist
    {
        void appendItem(IWMPMedia newMedia);
        void clear();
    }

    public interface IWMPControls
    {
        void stop();
    }

    // A media item: the URL it was made from.
    internal sealed class Media : IWMPMedia
    {
        internal readonly string Url;
        internal Media(string url) { Url = url ?? ""; }
    }

    // A playlist: its name and its media, in order. Changed tells the player showing it.
    internal sealed class Playlist : IWMPPlaylist
    {
        internal readonly string Name;
        internal readonly List<IWMPMedia> Items = new List<IWMPMedia>();
        internal event EventHandler Changed;

        internal Playlist(string name) { Name = name ?? ""; }

        public void appendItem(IWMPMedia newMedia)
        {
            if (newMedia == null) throw new ArgumentNullException(nameof(newMedia));
            Items.Add(newMedia);
            Changed?.Invoke(this, EventArgs.Empty);
        }

        public void clear()
        {
            Items.Clear();
            Changed?.Invoke(this, EventArgs.Empty);
        }
    }
}
