using System;
using System.Windows.Forms;

static class Program
{
    /// <summary>
    /// The start of the Playlist Audio Downloader: its one window.
    /// </summary>
    [STAThread]
    static void Main() { Application.Run(new Station()); }
}
