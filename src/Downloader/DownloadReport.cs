/*
 * Reads what one spotDL run prints for a chunk of up to 100 requests. At --log-level INFO with
 * --simple-tui every message is a plain line: a downloaded song starts with Downloaded "…", a
 * skipped one with Skipping, and a warning that mentions Deno means yt-dlp may need it. The
 * --save-errors file holds a timestamp line per run and one line per failed song, beginning with
 * the song's URL when it has one.
 */
using System;
using System.Collections.Generic;
using System.Text.RegularExpressions;

internal sealed class DownloadReport
{
    /// <summary>
    /// Deno as a word. Song lines are counted first and never read as a hint, whatever their
    /// names.
    /// </summary>
    static readonly Regex Deno = new Regex(@"\bdeno\b", RegexOptions.CultureInvariant | RegexOptions.IgnoreCase);
    /// <summary>
    /// "&lt;song url&gt; - &lt;ExceptionName&gt;: &lt;message&gt;"; errors without a URL, such as
    /// missing fields, cannot be retried and do not match.
    /// </summary>
    static readonly Regex Failure = new Regex(@"\A(https?://\S+) - \w+: ", RegexOptions.CultureInvariant);

    public int Downloaded { get; private set; }
    public int Skipped { get; private set; }
    public bool DenoNotice { get; private set; }

    public void ReadLog(string line)
    {
        if (line.StartsWith("Downloaded \"", StringComparison.Ordinal)) Downloaded++;
        else if (line.StartsWith("Skipping ", StringComparison.Ordinal)) Skipped++;
        else if (Deno.IsMatch(line)) DenoNotice = true;
    }

    /// <summary>
    /// The URL of each error line, once, compared ordinally like Station's failure set.
    /// </summary>
    public static HashSet<string> ReadFailures(IEnumerable<string> lines)
    {
        var failed = new HashSet<string>(StringComparer.Ordinal);
        foreach (string line in lines)
        {
            var match = Failure.Match(line);
            if (match.Success) failed.Add(match.Groups[1].Value);
        }
        return failed;
    }
}
