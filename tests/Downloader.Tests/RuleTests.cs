/*
 * Checks the rules the download rests on without starting spotDL: Station's static link test and
 * command-line builder, DownloadReport's reading of log lines and the error file, and Station's
 * private OnLog, reached by reflection. Only the progress test needs a window, and it calls OnLog
 * on that window's message-loop thread through Window.Get, because OnLog moves the progress bar.
 * The Window collection keeps these tests from running alongside StationTests, which share the
 * same loop thread.
 */
using System;
using System.Reflection;
using System.Threading;
using System.Windows.Forms;
using Xunit;

/// <summary>
/// The rules the download rests on: which links start one, the command line given to spotDL, what
/// is counted from its output and error file, and how progress lines move the bar.
/// </summary>
[Collection("Window")]
public class RuleTests
{
    /// <summary>
    /// Accepted are https track, album and playlist links in any letter case, with an optional
    /// intl-xx segment, a trailing slash and a query. Rejected are plain http, artist links, a
    /// lookalike host, text before the link, and spaces or quotes inside it.
    /// </summary>
    [Theory]
    [InlineData("https://open.spotify.com/track/4uLU6hMCjMI75M1A2tKUQC", true)]
    [InlineData("https://open.spotify.com/intl-es/album/1DFixLWuPkv3KT3TnV35m3/?si=a1b2", true)]
    [InlineData("HTTPS://OPEN.SPOTIFY.COM/PLAYLIST/37i9dQZF1DXcBWIGoYBM5M", true)]
    [InlineData("http://open.spotify.com/track/4uLU6hMCjMI75M1A2tKUQC", false)]
    [InlineData("https://open.spotify.com/artist/4uLU6hMCjMI75M1A2tKUQC", false)]
    [InlineData("https://open.spotify.com.example/track/4uLU6hMCjMI75M1A2tKUQC", false)]
    [InlineData("see https://open.spotify.com/track/4uLU6hMCjMI75M1A2tKUQC", false)]
    [InlineData("https://open.spotify.com/track/4uLU6hMCjMI75M1A2tKUQC?si=a b", false)]
    [InlineData("https://open.spotify.com/track/4uLU6hMCjMI75M1A2tKUQC?si=\"x\"", false)]
    public void OnlySpotifyTrackAlbumAndPlaylistLinksStartADownload(string link, bool accepted)
    {
        Assert.Equal(accepted, Station.SpotifyLink(link));
    }

    [Fact]
    public void EachRequestIsQuotedOnItsOwnForTheCommandLine()
    {
        // The arguments follow Windows quoting. In say "hi" each quote is escaped as \". In
        // C:\dir\ the final backslash is doubled so it does not escape the closing quote. In a\"b
        // the backslash before the quote is doubled and the quote is escaped.
        Assert.Equal("download \"https://open.spotify.com/track/a\" \"say \\\"hi\\\"\" \"C:\\dir\\\\\" \"a\\\\\\\"b\"",
            Station.DownloadArguments(new[] { "https://open.spotify.com/track/a", "say \"hi\"", "C:\\dir\\", "a\\\"b" }));
    }

    [Fact]
    public void TheReportCountsDownloadedAndSkippedSongsAndTheDenoHint()
    {
        var report = new DownloadReport();
        // Denon in the first line is not taken as a Deno hint: the Downloaded prefix is matched
        // first, and \b keeps deno inside Denon from matching anyway. The progress line counts
        // nothing.
        foreach (string line in new[] {
            "Downloaded \"Denon - Title\": https://music.youtube.com/watch?v=abc",
            "Skipping Artist - Title (file already exists) (duplicate)",
            "Downloaded \"Other - Song\": https://music.youtube.com/watch?v=def",
            "Skipping Artist - Other (file already exists) ",
            "2/4 complete" })
            report.ReadLog(line);
        Assert.Equal(new[] { 2, 2 }, new[] { report.Downloaded, report.Skipped });
        Assert.False(report.DenoNotice);

        report.ReadLog("WARNING: yt-dlp may need Deno; run spotdl --download-deno");

        Assert.True(report.DenoNotice);
    }

    [Fact]
    public void FailuresAreTheSongUrlsOfTheErrorFileOnce()
    {
        var failed = DownloadReport.ReadFailures(new[] {
            "2026-05-15-10-30-00",
            "https://open.spotify.com/track/0aBcDeFgHiJkLmNoPqRsTu - LookupError: No results found for song: Artist - Title",
            "Song is missing required fields: Artist - Title",
            "2026-05-15-11-00-00",
            "https://open.spotify.com/track/0aBcDeFgHiJkLmNoPqRsTu - LookupError: No results found for song: Artist - Title",
            "https://open.spotify.com/track/7ouMYWpwJ422jRcDASZB7P - AudioProviderError: YT-DLP download error - x" });

        Assert.Equal(new[] { "https://open.spotify.com/track/0aBcDeFgHiJkLmNoPqRsTu", "https://open.spotify.com/track/7ouMYWpwJ422jRcDASZB7P" }, failed);
    }

    [Fact]
    public void ProgressLinesMoveTheBarOnlyForwardWithinTheTotalWhileARunIsActive()
    {
        using (var window = new Window())
        {
            var onLog = typeof(Station).GetMethod("OnLog", BindingFlags.Instance | BindingFlags.NonPublic);
            var operation = typeof(Station).GetField("operation", BindingFlags.Instance | BindingFlags.NonPublic);
            Func<string, int> log = line => window.Get(delegate { onLog.Invoke(window.Station, new object[] { line }); return window.Field<ProgressBar>("bar").Value; });

            // No run is active while operation is null, so the line leaves the bar at 0.
            Assert.Equal(0, log("3/10 complete"));
            window.Get(delegate { operation.SetValue(window.Station, new CancellationTokenSource()); return 0; });
            // 3 of 10 gives 30, and text before the count is allowed.
            Assert.Equal(30, log("[download] 3/10 complete"));
            // A lower count, a count above its total, a zero total and a line ending in completed
            // all leave the bar at 30.
            Assert.Equal(30, log("2/10 complete"));
            Assert.Equal(30, log("11/10 complete"));
            Assert.Equal(30, log("0/0 complete"));
            Assert.Equal(30, log("5/10 completed"));
            Assert.Equal(100, log("10/10 complete"));
            Assert.Equal("10 / 10 procesadas · 100 %", window.Text("count"));
            // Put back to null so that Dispose's wait for operation to clear ends at once.
            window.Get(delegate { operation.SetValue(window.Station, null); return 0; });
        }
    }
}
