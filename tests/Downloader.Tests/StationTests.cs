/*
 * Drives a shown Station through Window on the shared loop thread, with spotDL linked from the
 * stubs folder and its songs read from a catalogue file that tests extend with Window.Catalogue.
 * Each test types a link and folder, then clicks start or another button without waiting. It then
 * polls the status line with Until and reads controls and private fields by reflection. Checks
 * cover files on disk, the count and summary lines, message boxes answered by Answer, and, through
 * /proc, that no spotDL or FFmpeg process outlives a cancel.
 */
using System;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Threading;
using System.Windows.Forms;
using Xunit;

/// <summary>
/// The downloader's window, run against the spotDL stand-in: start, audio options, folder,
/// download, retry, cancel, logs and the Deno offer.
/// </summary>
[Collection("Window")]
public class StationTests
{
    /// <summary>
    /// In the shipped catalogue this link gives The Placeholders - Morning Tone, the song the
    /// download and log tests look for.
    /// </summary>
    const string Track = "https://open.spotify.com/track/4uLU6hMCjMI75M1A2tKUQC";

    [Fact]
    public void StartShowsMp3At320WithTwoDownloadsIntoTheMusicFolder()
    {
        using (var window = new Window())
        {
            Assert.Equal("MP3", window.Text("format"));
            Assert.Equal("320 kbps", window.Text("bitrate"));
            Assert.Equal(2m, window.Get(() => window.Field<NumericUpDown>("threads").Value));
            Assert.Equal(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyMusic), "CALRODOR"), window.Text("folder"));
            Assert.Equal("Listo para descargar", window.Text("status"));
        }
    }

    [Fact]
    public void TheWindowsOwnCheckOfTheAudioOptionsHolds()
    {
        using (var window = new Window())
            Assert.True(window.Get(() => window.Station.CheckAudioOptions()));
    }

    [Fact]
    public void TheBitrateListFollowsTheFormat()
    {
        using (var window = new Window())
        {
            // Sets the format and reads the bitrate list in one call on the window's thread, so
            // the list is read after the change has refilled it.
            Func<string, string[]> choices = delegate (string chosen)
            {
                return window.Get(delegate
                {
                    window.Field<ComboBox>("format").SelectedItem = chosen;
                    return window.Field<ComboBox>("bitrate").Items.Cast<string>().ToArray();
                });
            };
            // SelectedBitrate maps the chosen entry to the value given to spotDL, such as 128k,
            // auto or disable.
            Func<string> value = () => window.Get(() => (string)typeof(Station).GetMethod("SelectedBitrate", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(window.Station, null));

            Assert.Equal(new[] { "Sin pérdida" }, choices("WAV"));
            string[] ogg = choices("OGG");
            Assert.Equal("48 kbps", ogg[2]);
            Assert.Equal("224 kbps", ogg[ogg.Length - 11]);
            Assert.Equal("VBR 9", ogg.Last());
            // Switching to OGG leaves a selection that maps to 128k.
            Assert.Equal("128k", value());
            window.Get(delegate { window.Field<ComboBox>("bitrate").SelectedItem = "Automático"; return 0; });
            Assert.Equal("auto", value());
            // M4A has no VBR 0 entry, and Automático stays chosen across the format change, so the
            // value is still auto.
            Assert.DoesNotContain("VBR 0", choices("M4A"));
            Assert.Equal("auto", value());
            window.Get(delegate { window.Field<ComboBox>("bitrate").SelectedItem = "Sin forzar bitrate"; return 0; });
            Assert.Equal("disable", value());
        }
    }

    [Fact]
    public void ChooseFolderSetsTheDestination()
    {
        string rock = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyMusic), "CALRODOR", "Rock");
        // Rock must exist before the dialog opens so that the dialog's tree shows it.
        Directory.CreateDirectory(rock);
        using (var window = new Window())
        {
            // Do does not wait, because the click opens a modal dialog that would block Get.
            window.Do(() => window.Field<Button>("browse").PerformClick());
            // The dialog walks its tree to the starting folder on its own time, so Rock is chosen
            // again until the selection holds, and OK is pressed until the dialog's end has set the folder.
            Func<bool> chosen = () => window.Get(delegate
            {
                if (window.Field<TextBox>("folder").Text == rock) return true;
                var folders = Application.OpenForms.Cast<Form>().Where(form => form.Text == "Browse For Folder").Select(dialog => dialog.Controls.OfType<TreeView>().First()).FirstOrDefault(found => found.SelectedNode != null);
                if (folders == null) return false;
                if (folders.SelectedNode.Text == "Rock")
                    folders.FindForm().Controls.OfType<Button>().First(button => button.Text == "OK").PerformClick();
                else
                {
                    folders.SelectedNode.Expand();
                    folders.SelectedNode = folders.SelectedNode.Nodes.Cast<TreeNode>().FirstOrDefault(node => node.Text == "Rock") ?? folders.SelectedNode;
                }
                return false;
            });
            // Polls for up to 100 × 200 ms, about 20 seconds.
            for (int wait = 0; wait < 100 && !chosen(); wait++) Thread.Sleep(200);

            Assert.Equal(rock, window.Text("folder"));
        }
    }

    [Fact]
    public void ADownloadPreparesTheToolsAndFetchesTheSong()
    {
        // With prepared set to false, the .spotdl tool folder is removed and --download-ffmpeg is
        // skipped, so the start must first ask to prepare dependencies.
        using (var window = new Window(prepared: false))
        {
            window.Get(delegate { window.Field<ComboBox>("format").SelectedItem = "OGG"; return 0; });
            window.Start(Track);
            Assert.Equal("Preparar dependencias", window.Answer("Yes"));
            window.Until("Descarga finalizada.");

            Assert.True(File.Exists(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), ".spotdl", "ffmpeg.exe")));
            // OGG was chosen before starting, so the song is saved as .ogg and begins with the Ogg
            // page signature.
            Assert.StartsWith("OggS", File.ReadAllText(Path.Combine(window.Destination, "The Placeholders - Morning Tone.ogg")));
            Assert.Equal(100, window.Get(() => window.Field<ProgressBar>("bar").Value));
            Assert.Equal("1 / 1 procesadas · 100 %", window.Text("count"));
            Assert.Equal("Descargadas: 1    Omitidas: 0    Fallidas registradas: 0", window.Text("summary"));
        }
    }

    [Fact]
    public void ABadLinkOnlyShowsAHint()
    {
        using (var window = new Window())
        {
            window.Start("https://open.spotify.com/artist/0aBcDeFgHiJkLmNoPqRsTu");
            window.Until("Pega un enlace");

            // The link is refused before anything is made: the destination is never created and
            // start stays enabled.
            Assert.False(Directory.Exists(window.Destination));
            Assert.True(window.Get(() => window.Field<Button>("start").Enabled));
        }
    }

    [Fact]
    public void RetryRunsOnlyTheRecordedFailuresWithTheSavedSettings()
    {
        const string Missing = "5Z6qDDZkNzDVJLjXcd6xyX";
        using (var window = new Window())
        {
            // The album lists Track and Missing, but Missing has no track line yet, so it fails
            // and is recorded.
            window.Catalogue("album\t6vN77lE9LK6HP2DewaN6HZ\t4uLU6hMCjMI75M1A2tKUQC " + Missing);
            window.Start("https://open.spotify.com/album/6vN77lE9LK6HP2DewaN6HZ");
            window.Until("Descarga finalizada con fallos");
            Assert.Equal("Descargadas: 1    Omitidas: 0    Fallidas registradas: 1", window.Text("summary"));

            // The track line is added only now, so that the retry can find it. The FLAC choice
            // that follows must not apply to it.
            window.Catalogue("track\t" + Missing + "\tThe Placeholders - Found Again");
            window.Get(delegate { window.Field<ComboBox>("format").SelectedItem = "FLAC"; return 0; });
            window.Do(() => window.Field<Button>("retry").PerformClick());
            window.Until("Descarga finalizada.");

            // Both files are .mp3, so the retry used the first run's settings.
            Assert.Equal(new[] { "The Placeholders - Found Again.mp3", "The Placeholders - Morning Tone.mp3" }, Directory.GetFiles(window.Destination).Select(Path.GetFileName).OrderBy(name => name).ToArray());
            // The retry's count adds to the first run's count. No skip is shown, so the existing
            // song was not requested again. A new Start resets the counts instead, as the logs
            // test shows.
            Assert.Equal("Descargadas: 2    Omitidas: 0    Fallidas registradas: 0", window.Text("summary"));
            // Retry is off once no failures are recorded.
            Assert.False(window.Get(() => window.Field<Button>("retry").Enabled));
        }
    }

    [Fact]
    public void CancelAndClosingDuringARunEndTheSpotDLProcessTree()
    {
        using (var window = new Window())
        {
            // Twenty ids ending in 10 to 29. The fixed prefix is 20 characters, so Substring(20)
            // gives the two-digit part name.
            var tracks = Enumerable.Range(10, 20).Select(n => "0aBcDeFgHiJkLmNoPqRs" + n).ToArray();
            window.Catalogue(tracks.Select(id => "track\t" + id + "\tThe Placeholders - Part " + id.Substring(20)).Concat(new[] { "playlist\t37i9dQZF1DXcBWIGoYBM5M\t" + string.Join(" ", tracks) }).ToArray());
            const string Playlist = "https://open.spotify.com/playlist/37i9dQZF1DXcBWIGoYBM5M";

            window.Start(Playlist);
            // Cancels only after the first song is counted, so spotDL is mid-playlist when the
            // cancel comes; waits up to 30 seconds.
            for (int wait = 0; wait < 300 && !window.Text("count").StartsWith("1 / 20"); wait++) Thread.Sleep(100);
            window.Do(() => window.Field<Button>("cancel").PerformClick());
            window.Until("Descarga cancelada.");
            Assert.Empty(Running());

            window.Start(Playlist);
            for (int wait = 0; wait < 300 && Running().Length == 0; wait++) Thread.Sleep(100);
            // Close during a run is read back in the same call. The status already says the run is
            // cancelling rather than the window closing, and the form is still not disposed after
            // the cancel ends.
            Assert.StartsWith("Cancelando", window.Get(delegate { window.Station.Close(); return window.Text("status"); }));
            window.Until("Descarga cancelada.");

            Assert.Empty(Running());
            Assert.False(window.Station.IsDisposed);
        }
    }

    /// <summary>
    /// The command lines of the processes that run the spotDL stand-in or its FFmpeg.
    /// </summary>
    static string[] Running()
    {
        // Each /proc entry with a cmdline file holds a process's arguments separated by NUL
        // characters. A process that exits while being read yields an empty line. The
        // sine=frequency text matches FFmpeg's sine source argument.
        return Directory.GetDirectories("/proc").Select(folder => Path.Combine(folder, "cmdline")).Where(File.Exists)
            .Select(file => { try { return File.ReadAllText(file).Replace('\0', ' '); } catch (IOException) { return ""; } })
            .Where(line => line.Contains("spotdl-4.6.0.exe") || line.Contains("sine=frequency")).ToArray();
    }

    [Fact]
    public void LogsShowAllOutputSoFarAndKeepGrowing()
    {
        using (var window = new Window())
        {
            window.Start(Track);
            window.Until("Descarga finalizada.");
            Func<string> logs = () => window.Get(() => window.Field<TextBox>("logText").Text);

            var open = window.Find<Button>("Ver logs");
            // Clicking twice must still leave a single Logs window, which is checked below.
            window.Get(delegate { open.PerformClick(); open.PerformClick(); return 0; });
            Assert.Contains("Downloaded \"The Placeholders - Morning Tone\"", logs());
            Assert.Equal(1, window.Get(() => Application.OpenForms.Cast<Form>().Count(form => form.Text.EndsWith("Logs"))));
            // A second run of the same link is skipped, and the open Logs window gains its lines.
            window.Start(Track);
            window.Until("Descarga finalizada.");

            Assert.Contains("Skipping The Placeholders - Morning Tone (file already exists)", logs());
            // The counts are for the latest run only.
            Assert.Equal("Descargadas: 0    Omitidas: 1    Fallidas registradas: 0", window.Text("summary"));
        }
    }

    [Fact]
    public void DenoIsOfferedWhenSpotDLAsksAndTheRetryThenSucceeds()
    {
        using (var window = new Window())
        {
            // The Deno offer appears for this track, since the tests start without Deno installed.
            window.Start("https://open.spotify.com/track/3n3Ppam7vgaVa1iaRUc9Lp");
            Assert.Equal("Instalar Deno", window.Answer("Yes"));
            window.Until("Deno instalado.");
            // The history holds the output of the Deno install, including its version line.
            Assert.Contains("deno 2.0.0", window.Field<System.Text.StringBuilder>("history").ToString());

            // With Deno now present, retrying the failed song succeeds.
            window.Do(() => window.Field<Button>("retry").PerformClick());
            window.Until("Descarga finalizada.");

            Assert.True(File.Exists(Path.Combine(window.Destination, "Quiet Static - Night Shift.mp3")));
            Assert.Equal("Descargadas: 1    Omitidas: 0    Fallidas registradas: 0", window.Text("summary"));
        }
    }
}
