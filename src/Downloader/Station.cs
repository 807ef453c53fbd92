/*
 * Builds the single window of a Spotify downloader and drives the external spotDL and FFmpeg
 * processes behind it. The constructor lays out the controls and wires the buttons. StartDownload
 * checks the link and passes the current settings to RunDownload, and the retry button passes the
 * recorded failures together with the saved settings instead. RunDownload installs missing tools,
 * runs spotDL on at most 100 requests at a time, and feeds every output line through OnLog into a
 * capped log and the progress bar. The field operation is the shared busy flag: while it is
 * non-null, a second run, the retry button and closing the window are refused.
 */
using System;
using System.IO;
using System.Collections.Generic;
using System.Diagnostics;
using System.Drawing;
using System.Drawing.Drawing2D;
using System.Globalization;
using System.Net;
using System.Security.Cryptography;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading;
using System.Threading.Tasks;
using System.Windows.Forms;

internal sealed class Station : Form
{
    /// <summary>
    /// Only link, format, bitrate and threads reach spotDL; folder is read-only and changes only
    /// through the browse dialog.
    /// </summary>
    private readonly TextBox link = new TextBox(), folder = new TextBox();
    private readonly ComboBox format = new ComboBox(), bitrate = new ComboBox();
    private readonly NumericUpDown threads = new NumericUpDown();
    private readonly Label status = new Label(), count = new Label(), summary = new Label();
    private readonly ProgressBar bar = new ProgressBar();
    private readonly Button start = new Button(), cancel = new Button(), browse = new Button(), retry = new Button();
    /// <summary>
    /// All process output since start, trimmed by OnLog so it stays around 100000 to 120000
    /// characters; the log window is seeded from it.
    /// </summary>
    private readonly StringBuilder history = new StringBuilder();
    /// <summary>
    /// Requests listed in spotDL's error files, compared ordinally so entries differing only in
    /// case stay separate; retry resubmits exactly these.
    /// </summary>
    private readonly HashSet<string> failures = new HashSet<string>(StringComparer.Ordinal);
    /// <summary>
    /// Non-null exactly while RunDownload is between setting it up and its finally block, so every
    /// handler uses it as the busy flag.
    /// </summary>
    private CancellationTokenSource operation;
    /// <summary>
    /// Both are null whenever the log window is closed; OnLog checks logText before it writes.
    /// </summary>
    private Form logWindow;
    private TextBox logText;
    /// <summary>
    /// completed is the highest done count seen in the current chunk, while downloaded and skipped
    /// add up over a whole run including its retries.
    /// </summary>
    private int completed, downloaded, skipped;
    /// <summary>
    /// Settings saved by the last non-retry run, so a retry reuses them even if the controls were
    /// changed since.
    /// </summary>
    private string retryFolder, retryAudio, retryRate, retryJobs;

    static readonly Color Ink = Color.FromArgb(11, 16, 25), PanelColor = Color.FromArgb(21, 31, 47);
    static readonly Color Blue = Color.FromArgb(116, 189, 255), Light = Color.FromArgb(232, 241, 252), Muted = Color.FromArgb(172, 190, 216);
    const string SpotUrl = "https://github.com/spotDL/spotify-downloader/releases/download/v4.6.0/spotdl-4.6.0-win32.exe";
    const string SpotHash = "E674030C3337CD74120A3A086887CE1A5195765CFC17E1971A2807E0A398B505";
    /// <summary>
    /// Display texts of the special bitrate choices, which SelectedBitrate turns into spotDL values
    /// and which the finally block of RunDownload compares against.
    /// </summary>
    const string Automatic = "Automático", NoLimit = "Sin forzar bitrate", Lossless = "Sin pérdida";
    /// <summary>
    /// Tools and temporary error files go under local application data, and the downloaded spotDL
    /// executable keeps its version in its name.
    /// </summary>
    static readonly string Data = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "CALRODOR");
    static readonly string Spot = Path.Combine(Data, "spotdl-4.6.0.exe");
    /// <summary>
    /// Picks the done and total numbers from spotDL progress text such as "3/10 complete"; eight
    /// digits at most keeps int.Parse in OnLog from overflowing.
    /// </summary>
    static readonly Regex Counts = new Regex(@"\b(\d{1,8})/(\d{1,8}) complete\b");
    /// <summary>
    /// Candidate constant bitrates in kbps, filtered per format by UpdateBitrates.
    /// </summary>
    static readonly int[] Rates = { 8, 16, 24, 32, 40, 48, 64, 80, 96, 112, 128, 160, 192, 224, 256, 320 };

    public Station()
    {
        Text = "Playlist Audio Downloader";
        Icon = Icon.ExtractAssociatedIcon(Application.ExecutablePath);
        StartPosition = FormStartPosition.CenterScreen;
        ClientSize = new Size(720, 575);
        MinimumSize = new Size(660, 610);
        AutoScaleMode = AutoScaleMode.Dpi;
        Font = new Font("Segoe UI", 10F);
        BackColor = Ink; ForeColor = Light;
        // Four rows from top to bottom: brand banner 90, settings panel 207, monitor 154, and the
        // button bar taking the remaining height.
        var root = new TableLayoutPanel { Dock = DockStyle.Fill, Padding = new Padding(28, 16, 28, 20), ColumnCount = 1, RowCount = 4 };
        root.RowStyles.Add(new RowStyle(SizeType.Absolute, 90));
        root.RowStyles.Add(new RowStyle(SizeType.Absolute, 207));
        root.RowStyles.Add(new RowStyle(SizeType.Absolute, 154));
        root.RowStyles.Add(new RowStyle(SizeType.Percent, 100));
        Controls.Add(root);

        var brand = new Panel { Dock = DockStyle.Fill, AccessibleName = "Playlist Audio Downloader, por CALRODOR" };
        brand.Paint += DrawBrand;
        root.Controls.Add(brand);

        var form = new TableLayoutPanel { BackColor = PanelColor, Dock = DockStyle.Fill, Padding = new Padding(16, 10, 16, 8), ColumnCount = 3, RowCount = 6 };
        form.ColumnStyles.Add(new ColumnStyle(SizeType.Percent, 28));
        form.ColumnStyles.Add(new ColumnStyle(SizeType.Percent, 37));
        form.ColumnStyles.Add(new ColumnStyle(SizeType.Percent, 35));
        // Caption rows and field rows alternate, so captions sit in rows 0, 2 and 4 and inputs in
        // rows 1, 3 and 5.
        foreach (int height in new[] { 24, 37, 24, 39, 24, 37 }) form.RowStyles.Add(new RowStyle(SizeType.Absolute, height));
        root.Controls.Add(form);

        AddCaption(form, "Enlace de Spotify", 0, 0);
        ConfigureField(link, "Enlace de Spotify");
        form.Controls.Add(link, 0, 1); form.SetColumnSpan(link, 3);

        AddCaption(form, "Formato de audio", 0, 2); AddCaption(form, "Bitrate", 1, 2);
        AddCaption(form, "Descargas simultáneas", 2, 2);
        ConfigureField(format, "Formato de audio"); format.DropDownStyle = ComboBoxStyle.DropDownList;
        format.Items.AddRange(new object[] { "MP3", "FLAC", "OGG", "OPUS", "M4A", "WAV" });
        form.Controls.Add(format, 0, 3);
        ConfigureField(bitrate, "Bitrate"); bitrate.DropDownStyle = ComboBoxStyle.DropDownList; bitrate.MaxDropDownItems = 12;
        form.Controls.Add(bitrate, 1, 3);
        // The handler is attached before SelectedIndex is set, so setting index 0 fills the
        // bitrate list with the MP3 choices right away.
        format.SelectedIndexChanged += delegate { UpdateBitrates(); };
        format.SelectedIndex = 0;
        ConfigureField(threads, "Descargas simultáneas");
        threads.Minimum = 1; threads.Maximum = 16; threads.Value = 2;
        form.Controls.Add(threads, 2, 3);

        AddCaption(form, "Carpeta de destino", 0, 4);
        ConfigureField(folder, "Carpeta de destino"); folder.ReadOnly = true;
        folder.Text = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyMusic), "CALRODOR");
        form.Controls.Add(folder, 0, 5); form.SetColumnSpan(folder, 2);
        ConfigureButton(browse, "Elegir carpeta", false); browse.Height = 30;
        browse.Click += delegate
        {
            using (var dialog = new FolderBrowserDialog { SelectedPath = folder.Text })
                if (dialog.ShowDialog(this) == DialogResult.OK) folder.Text = dialog.SelectedPath;
        };
        form.Controls.Add(browse, 2, 5);

        var monitor = new TableLayoutPanel { BackColor = PanelColor, Dock = DockStyle.Fill, Margin = new Padding(3, 12, 3, 3), Padding = new Padding(16, 9, 16, 8), ColumnCount = 1, RowCount = 5 };
        foreach (int height in new[] { 22, 28, 26, 22, 24 }) monitor.RowStyles.Add(new RowStyle(SizeType.Absolute, height));
        root.Controls.Add(monitor);
        AddCaption(monitor, "MONITOR DE DESCARGA", 0, 0);
        status.Text = "Listo para descargar"; status.Dock = DockStyle.Fill;
        monitor.Controls.Add(status, 0, 1);
        bar.Dock = DockStyle.Fill; bar.AccessibleName = "Progreso de descarga";
        monitor.Controls.Add(bar, 0, 2);
        count.ForeColor = Muted; count.AutoSize = true;
        monitor.Controls.Add(count, 0, 3);
        summary.AutoSize = true; summary.ForeColor = Light;
        monitor.Controls.Add(summary, 0, 4); DisplaySummary();

        var buttons = new FlowLayoutPanel { Dock = DockStyle.Fill, Padding = new Padding(0, 9, 0, 0), WrapContents = false };
        root.Controls.Add(buttons);
        ConfigureButton(start, "Descargar", true); ConfigureButton(cancel, "Cancelar", false);
        var logs = new Button(); ConfigureButton(logs, "Ver logs", false);
        ConfigureButton(retry, "Reintentar fallidas", false); retry.Width = 152;
        buttons.Controls.AddRange(new Control[] { start, cancel, logs, retry });
        AcceptButton = start; cancel.Enabled = false; retry.Enabled = false;
        start.Click += StartDownload;
        // The failures are copied into an array first because RunDownload removes and adds entries
        // in the set while it walks the chunks.
        retry.Click += async delegate
        {
            if (operation != null || failures.Count == 0) return;
            string[] requests = new string[failures.Count];
            failures.CopyTo(requests);
            await RunDownload(requests, retryFolder, retryAudio, retryRate, retryJobs, true);
        };
        cancel.Click += delegate { if (operation != null) operation.Cancel(); };
        logs.Click += delegate { ShowLogs(); };
        // Closing during a run only cancels it and keeps the window open; the user has to close
        // again once operation is null.
        FormClosing += delegate(object sender, FormClosingEventArgs e)
        {
            if (operation == null) return;
            e.Cancel = true; operation.Cancel();
            status.Text = "Cancelando… Cierra el programa cuando termine.";
        };
    }

    void DrawBrand(object sender, PaintEventArgs e)
    {
        e.Graphics.SmoothingMode = SmoothingMode.AntiAlias;
        // Scale factor for the banner geometry, for example 1.5 at 144 DPI, so all coordinates
        // below are given in 96-DPI units.
        float u = e.Graphics.DpiX / 96F;
        using (var label = new Pen(Blue, 1.6F * u)) using (var bars = new Pen(Blue, 2.4F * u)) using (var paper = new SolidBrush(PanelColor))
        using (var type = new Font("Segoe UI", 23, FontStyle.Bold))
        {
            var stamp = new RectangleF(11 * u, 9 * u, 167 * u, 49 * u);
            e.Graphics.FillRectangle(paper, stamp);
            e.Graphics.DrawRectangle(label, stamp.X, stamp.Y, stamp.Width, stamp.Height);
            // Draws ten ticks above and below the stamp, at x = 25, 41, … 169.
            for (int x = 25; x < 170; x += 16)
            {
                e.Graphics.DrawLine(label, x * u, 3 * u, x * u, stamp.Top);
                e.Graphics.DrawLine(label, x * u, stamp.Bottom, x * u, 64 * u);
            }
            bars.StartCap = bars.EndCap = LineCap.Round;
            bars.LineJoin = LineJoin.Round;
            e.Graphics.DrawLines(bars, new[] {
                new PointF(107 * u, 34 * u), new PointF(116 * u, 34 * u), new PointF(122 * u, 26 * u), new PointF(130 * u, 43 * u),
                new PointF(139 * u, 20 * u), new PointF(148 * u, 40 * u), new PointF(154 * u, 34 * u), new PointF(166 * u, 34 * u)
            });
            TextRenderer.DrawText(e.Graphics, "CALRODOR", type, new Point((int)(19 * u), (int)(12 * u)), Light, TextFormatFlags.NoPadding);
            TextRenderer.DrawText(e.Graphics, "PLAYLIST AUDIO DOWNLOADER", Font, new Point((int)(10 * u), (int)(68 * u)), Blue);
        }
    }

    /// <summary>
    /// Adds an auto-sized muted label into the given cell of a table layout.
    /// </summary>
    static void AddCaption(TableLayoutPanel layout, string text, int column, int row)
    {
        layout.Controls.Add(new Label { Text = text, AutoSize = true, ForeColor = Muted }, column, row);
    }

    static void ConfigureField(Control control, string name)
    {
        control.AccessibleName = name; control.BackColor = Ink; control.ForeColor = Light; control.Dock = DockStyle.Top;
    }

    static void ConfigureButton(Button button, string text, bool primary)
    {
        button.Text = text; button.Width = 122; button.Height = 36; button.FlatStyle = FlatStyle.Flat;
        button.FlatAppearance.BorderColor = primary ? Blue : Color.FromArgb(65, 92, 123);
        button.BackColor = primary ? Blue : PanelColor; button.ForeColor = primary ? Ink : Light;
    }

    /// <summary>
    /// Accepts only https open.spotify.com links to a track, album or playlist, with an optional
    /// intl-language segment, an alphanumeric id, an optional trailing slash and a query without
    /// spaces, quotes or angle brackets; anything else, including extra text around the link, fails
    /// because of the \A and \z anchors.
    /// </summary>
    internal static bool SpotifyLink(string value)
    {
        return Regex.IsMatch(value, @"\Ahttps://open\.spotify\.com/(?:intl-[a-zA-Z-]+/)?(?:track|album|playlist)/[A-Za-z0-9]+/?(?:\?[^\s""<>]*)?\z", RegexOptions.CultureInvariant | RegexOptions.IgnoreCase);
    }

    /// <summary>
    /// Rebuilds the bitrate list for the chosen format and keeps the previous choice when the new
    /// list still contains it.
    /// </summary>
    void UpdateBitrates()
    {
        string selectedFormat = format.Text, selected = bitrate.Text;
        bitrate.Items.Clear();
        // FLAC and WAV get the single Lossless entry, and the box stays disabled for them.
        bool fixedLossless = selectedFormat == "FLAC" || selectedFormat == "WAV";
        // The box stays disabled while a run is active, even if the format changes.
        bitrate.Enabled = !fixedLossless && operation == null;
        if (fixedLossless) { bitrate.Items.Add(Lossless); bitrate.SelectedIndex = 0; return; }

        bitrate.Items.Add(Automatic); bitrate.Items.Add(NoLimit);
        // OGG only offers 48 to 224 kbps and OPUS offers everything except 320 kbps.
        foreach (int rate in Rates)
            if (selectedFormat != "OGG" || (rate >= 48 && rate <= 224))
                if (selectedFormat != "OPUS" || rate != 320) bitrate.Items.Add(rate + " kbps");
        if (selectedFormat == "MP3" || selectedFormat == "OGG")
            for (int quality = 0; quality <= 9; quality++) bitrate.Items.Add("VBR " + quality);
        // Example: going from MP3 at 320 kbps to OPUS drops 320 from the list, so the selection
        // falls back to 128 kbps.
        string preferred = selectedFormat == "MP3" ? "320 kbps" : "128 kbps";
        bitrate.SelectedItem = bitrate.Items.Contains(selected) ? selected : preferred;
    }

    /// <summary>
    /// Maps the visible bitrate to the value of spotDL's --bitrate option: "Automático" gives
    /// "auto", no limit and lossless give "disable", "VBR 4" gives "4" and "128 kbps" gives "128k".
    /// </summary>
    string SelectedBitrate()
    {
        string value = bitrate.Text;
        if (value == Automatic) return "auto";
        if (value == NoLimit || value == Lossless) return "disable";
        if (value.StartsWith("VBR ", StringComparison.Ordinal)) return value.Substring(4);
        return value.Replace(" kbps", "k");
    }

    /// <summary>
    /// Works on the live controls: each check changes the format selection and returns false at the
    /// first mismatch, and when all checks pass the boxes are left on OGG with VBR 4.
    /// </summary>
    internal bool CheckAudioOptions()
    {
        // MP3 320 kbps is the startup default. Fixed-quality formats remove
        // bitrate, the remaining lossy choices use validated 8-320 steps, and
        // concurrency stays 1-16.
        if (threads.Value != 2 || format.Items.Count != 6 || format.Text != "MP3" || SelectedBitrate() != "320k") return false;
        format.SelectedItem = "FLAC"; if (bitrate.Enabled || SelectedBitrate() != "disable") return false;
        format.SelectedItem = "OPUS"; if (!bitrate.Enabled || bitrate.Items.Contains("320 kbps") || SelectedBitrate() != "128k") return false;
        format.SelectedItem = "OGG"; bitrate.SelectedItem = "VBR 4"; return SelectedBitrate() == "4";
    }

    async void StartDownload(object sender, EventArgs e)
    {
        string request = link.Text.Trim();
        // A rejected link starts nothing: the status line shows the hint and focus goes back to
        // the field.
        if (!SpotifyLink(request)) { status.Text = "Pega un enlace de una canción, álbum o lista de Spotify."; link.Focus(); return; }
        await RunDownload(new[] { request }, folder.Text, format.Text.ToLowerInvariant(), SelectedBitrate(), threads.Value.ToString(CultureInfo.InvariantCulture), false);
    }

    /// <summary>
    /// Runs one download session, from preparing the tools through all chunks to the optional Deno
    /// offer; a retry keeps the earlier counts and failures, while a new run resets them.
    /// </summary>
    async Task RunDownload(string[] requests, string destination, string audio, string rate, string jobs, bool retrying)
    {
        if (operation != null) return;
        // A spotdl.exe found on PATH wins over the one installed under Data.
        string spotOnPath = FindOnPath("spotdl.exe");
        string spotPath = spotOnPath ?? Spot;
        string ffmpegPath = FindFfmpeg();
        bool needsSpot = spotOnPath == null && !File.Exists(Spot);
        // Asks once for all missing tools; the message names only what is absent, for example only
        // FFmpeg when spotDL is already there. Declining returns before anything is disabled.
        if ((needsSpot || ffmpegPath == null) && MessageBox.Show(this,
            "Para descargar, hay que preparar " + (needsSpot ? "spotDL 4.6.0" : "") +
            (needsSpot && ffmpegPath == null ? " y " : "") + (ffmpegPath == null ? "FFmpeg" : "") + ". " +
            "La instalación se realiza en tu perfil y requiere Internet. ¿Continuar?",
            "Preparar dependencias", MessageBoxButtons.YesNo, MessageBoxIcon.Question) != DialogResult.Yes) return;
        if (!retrying)
        {
            failures.Clear(); downloaded = skipped = 0;
            retryFolder = destination; retryAudio = audio; retryRate = rate; retryJobs = jobs;
            DisplaySummary();
        }
        operation = new CancellationTokenSource();
        var token = operation.Token;
        // Every input is locked for the whole run, which keeps the settings passed in consistent
        // with what the window shows.
        start.Enabled = browse.Enabled = link.Enabled = format.Enabled = bitrate.Enabled = threads.Enabled = retry.Enabled = false;
        cancel.Enabled = true; ResetProgress(); status.Text = "Preparando la descarga…";
        // Progress<T> created here on the UI thread posts OnLog back to it, so lines read on
        // worker threads can touch controls.
        var progress = new Progress<string>(OnLog);
        try
        {
            Directory.CreateDirectory(Data); Directory.CreateDirectory(destination);
            if (needsSpot) { status.Text = "Descargando spotDL 4.6.0…"; await InstallSpot(token); }
            if (ffmpegPath == null)
            {
                status.Text = "Instalando FFmpeg…";
                // Lets spotDL fetch FFmpeg and then searches again; a missing result becomes an
                // error instead of a null path handed to spotDL.
                await Run(spotPath, "--download-ffmpeg", Data, progress, token);
                ffmpegPath = FindFfmpeg();
                if (ffmpegPath == null) throw new IOException("FFmpeg no apareció tras la instalación.");
            }
            // A quick run that fails through the exit-code check in Run when the found FFmpeg
            // cannot start cleanly.
            await Run(ffmpegPath, "-version", Data, progress, token);
            bool deferredNotice = false;
            // Sends at most 100 requests per spotDL call. Example: 250 failures run as 100, 100
            // and 50, and every chunk gets its own report and its own error file.
            for (int position = 0; position < requests.Length; position += 100)
            {
                var chunk = new ArraySegment<string>(requests, position, Math.Min(100, requests.Length - position));
                ResetProgress(); status.Text = retrying ? "Reintentando solo las pistas fallidas…" : "Buscando pistas y descargando…";
                var report = new DownloadReport();
                // Each line is counted by this chunk's report before it goes into the shared log
                // and the progress bar.
                var download = new Progress<string>(delegate(string line) { report.ReadLog(line); OnLog(line); });
                // A GUID name keeps the error files of chunks and runs apart.
                string errorFile = Path.Combine(Data, "errors-" + Guid.NewGuid().ToString("N") + ".txt");
                bool errorFileAvailable = false;
                try
                {
                    string input = DownloadArguments(chunk);
                    string arguments = input + " --simple-tui --log-level INFO --format " + audio + " --threads " + jobs +
                                       " --ffmpeg " + Quote(ffmpegPath) + " --output " + Quote("{artists} - {title}.{output-ext}") +
                                       " --bitrate " + rate + " --save-errors " + Quote(errorFile);
                    // On retry, files that already exist are skipped and not written again.
                    if (retrying) arguments += " --overwrite skip";
                    await Run(spotPath, arguments, destination, download, token);
                    if (File.Exists(errorFile))
                    {
                        var failed = DownloadReport.ReadFailures(File.ReadLines(errorFile, Encoding.UTF8));
                        // The chunk's entries are removed first and then the reported ones added,
                        // so requests that now succeeded drop out. If no error file appears, the
                        // chunk's old entries stay.
                        foreach (string value in chunk) failures.Remove(value);
                        failures.UnionWith(failed);
                        errorFileAvailable = true;
                    }
                    deferredNotice |= report.DenoNotice;
                }
                finally
                {
                    // In the finally block, so counts are kept even when the chunk fails or is
                    // cancelled; a retry chunk adds to them only when its error file was read.
                    if (!retrying || errorFileAvailable) { downloaded += report.Downloaded; skipped += report.Skipped; }
                    DisplaySummary();
                    // The error file is deleted in every case so none are left under Data.
                    if (File.Exists(errorFile)) File.Delete(errorFile);
                }
            }
            status.Text = failures.Count == 0
                ? "Descarga finalizada. Consulta los logs si necesitas más detalles."
                : "Descarga finalizada con fallos. Puedes reintentar esas pistas.";
            // Deno is offered only when spotDL hinted at it, failures remain and deno.exe is
            // neither on PATH nor in the .spotdl folder.
            if (deferredNotice && failures.Count > 0 && FindSpotDependency("deno.exe") == null)
            {
                // Stops a cancelled run before it can ask.
                token.ThrowIfCancellationRequested();
                if (MessageBox.Show(this, "spotDL indicó que algunas pistas pueden necesitar Deno. ¿Quieres instalarlo en tu perfil?",
                    "Instalar Deno", MessageBoxButtons.YesNo, MessageBoxIcon.Question) == DialogResult.Yes)
                {
                    status.Text = "Instalando Deno…";
                    await Run(spotPath, "--download-deno", Data, progress, token);
                    string denoPath = FindSpotDependency("deno.exe");
                    if (denoPath == null) throw new IOException("Deno no apareció tras la instalación.");
                    // Runs the new Deno once so a broken install is reported here and not during
                    // the next retry.
                    await Run(denoPath, "--version", Data, progress, token);
                    status.Text = "Deno instalado. Pulsa Reintentar fallidas para volver a intentarlo.";
                }
            }
        }
        catch (OperationCanceledException) { status.Text = "Descarga cancelada."; }
        catch (Exception error) { status.Text = "Error. Abre los logs para ver los detalles."; OnLog(error.Message); }
        finally
        {
            // Always runs, so the busy flag is cleared and the controls come back whether the run
            // finished, failed or was cancelled.
            bar.Style = ProgressBarStyle.Blocks; operation.Dispose(); operation = null;
            start.Enabled = browse.Enabled = link.Enabled = format.Enabled = threads.Enabled = true;
            // Bitrate stays disabled for FLAC and WAV, matching UpdateBitrates.
            bitrate.Enabled = bitrate.Text != Lossless; cancel.Enabled = false;
            retry.Enabled = failures.Count > 0;
        }
    }

    /// <summary>
    /// Clears the per-chunk count and shows a marquee until the first progress line switches the
    /// bar to blocks.
    /// </summary>
    void ResetProgress() { count.Text = ""; completed = 0; bar.Value = 0; bar.Style = ProgressBarStyle.Marquee; }

    void DisplaySummary() { summary.Text = "Descargadas: " + downloaded + "    Omitidas: " + skipped + "    Fallidas registradas: " + failures.Count; }

    /// <summary>
    /// Example: two links become download followed by each link in its own quotes, separated by
    /// spaces.
    /// </summary>
    internal static string DownloadArguments(IEnumerable<string> requests)
    {
        // spotDL treats multiple positional arguments as search/Spotify terms.
        // Keep each URL separate so it cannot bleed into the next one.
        var arguments = new StringBuilder("download");
        foreach (string request in requests) arguments.Append(' ').Append(Quote(request));
        return arguments.ToString();
    }

    static string FindFfmpeg() { return FindSpotDependency("ffmpeg.exe"); }

    /// <summary>
    /// Searches PATH first, then the .spotdl folder in the user profile, which is where the code
    /// looks again after the --download-ffmpeg and --download-deno runs.
    /// </summary>
    static string FindSpotDependency(string name)
    {
        string bundled = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), ".spotdl", name);
        return FindOnPath(name) ?? (File.Exists(bundled) ? bundled : null);
    }

    static string FindOnPath(string name)
    {
        // Never execute a relative PATH entry.
        foreach (string directory in (Environment.GetEnvironmentVariable("PATH") ?? "").Split(';'))
        {
            string value = directory.Trim().Trim('"');
            // Besides relative entries, this also skips UNC paths and entries with invalid
            // characters, because only a drive letter followed by a slash is accepted; the first
            // directory that contains the file wins.
            if (value.Length < 3 || value.IndexOfAny(Path.GetInvalidPathChars()) >= 0 ||
                !Regex.IsMatch(value, @"\A[A-Za-z]:[\\/]")) continue;
            string candidate = Path.Combine(value, name);
            if (File.Exists(candidate)) return candidate;
        }
        return null;
    }

    /// <summary>
    /// Downloads spotDL to a partial file, checks its SHA-256 against SpotHash, and only then moves
    /// it to its final name, so Spot exists only after the check passes.
    /// </summary>
    static async Task InstallSpot(CancellationToken token)
    {
        string partial = Spot + ".download";
        try
        {
            try
            {
                ServicePointManager.SecurityProtocol = SecurityProtocolType.SystemDefault;
                using (var client = new WebClient())
                using (token.Register(client.CancelAsync))
                {
                    // Cancelling calls CancelAsync, which stops the download in progress.
                    token.ThrowIfCancellationRequested(); await client.DownloadFileTaskAsync(new Uri(SpotUrl), partial);
                }
                token.ThrowIfCancellationRequested();
                // BitConverter gives uppercase hex joined by dashes; with the dashes removed it is
                // compared as-is against the uppercase constant.
                using (var file = File.OpenRead(partial)) using (var sha = SHA256.Create())
                    if (BitConverter.ToString(sha.ComputeHash(file)).Replace("-", "") != SpotHash)
                        throw new IOException("El archivo de spotDL no coincide con el SHA-256 publicado.");
                File.Move(partial, Spot);
            }
            catch (WebException error) { token.ThrowIfCancellationRequested(); throw new IOException("No se pudo descargar spotDL desde GitHub (" + error.Status + "). " + error.Message, error); }
        }
        finally
        {
            // Runs after success too, but by then the move has already taken the partial file
            // away.
            if (File.Exists(partial)) File.Delete(partial);
        }
    }

    /// <summary>
    /// Wraps a value in double quotes for a Windows command line: backslashes before a quote or the
    /// end are doubled and quotes become \". Example: C:\dir\ turns into "C:\dir\\" and a"b turns
    /// into "a\"b".
    /// </summary>
    static string Quote(string value)
    {
        return "\"" + Regex.Replace(value, @"(\\*)(""|$)", delegate(Match match)
        {
            return match.Groups[1].Value + match.Groups[1].Value + (match.Groups[2].Value == "\"" ? "\\\"" : "");
        }) + "\"";
    }

    /// <summary>
    /// Starts the executable on a worker thread and sends every non-blank output line to progress.
    /// It ends with OperationCanceledException when cancelled and with IOException on a nonzero
    /// exit code.
    /// </summary>
    static Task Run(string executable, string arguments, string directory, IProgress<string> progress, CancellationToken token)
    {
        return Task.Run(delegate()
        {
            token.ThrowIfCancellationRequested();
            var info = new ProcessStartInfo(executable, arguments)
            {
                UseShellExecute = false, CreateNoWindow = true, WorkingDirectory = directory,
                RedirectStandardOutput = true, RedirectStandardError = true,
                StandardOutputEncoding = Encoding.UTF8, StandardErrorEncoding = Encoding.UTF8
            };
            // Output is decoded as UTF-8 below, so the Python child is told to write UTF-8 and not
            // to buffer its output, so lines arrive as they are printed.
            info.EnvironmentVariables["PYTHONIOENCODING"] = "utf-8";
            info.EnvironmentVariables["PYTHONUNBUFFERED"] = "1";
            // These variables are child-process environment settings only.
            info.EnvironmentVariables["NO_COLOR"] = "1";
            // A wide terminal width keeps progress text on single lines for the Counts pattern.
            info.EnvironmentVariables["COLUMNS"] = "4096";
            using (var process = new Process { StartInfo = info })
            {
                DataReceivedEventHandler output = delegate(object sender, DataReceivedEventArgs line)
                {
                    // Ignore empty data events.
                    if (!string.IsNullOrWhiteSpace(line.Data)) progress.Report(line.Data);
                };
                // Both streams share one handler, so their lines are mixed in the order they
                // arrive.
                process.OutputDataReceived += output; process.ErrorDataReceived += output;
                process.Start(); process.BeginOutputReadLine(); process.BeginErrorReadLine();
                // Checks for cancellation every 150 ms while waiting for the process to exit.
                while (!process.WaitForExit(150))
                    if (token.IsCancellationRequested)
                    {
                        // End the whole process tree.
                        using (var killer = Process.Start(new ProcessStartInfo(Path.Combine(Environment.SystemDirectory, "taskkill.exe"), "/PID " + process.Id + " /T /F") { UseShellExecute = false, CreateNoWindow = true })) killer.WaitForExit();
                        if (process.HasExited) break;
                        // Kill is the fallback when taskkill left the process running.
                        process.Kill();
                        break;
                    }
                // The final wait lets the asynchronous readers finish; a cancelled run then throws
                // before the exit code, which would be nonzero after a kill, is checked.
                process.WaitForExit(); token.ThrowIfCancellationRequested();
                if (process.ExitCode != 0)
                    throw new IOException(Path.GetFileName(executable) + " terminó con el código " + process.ExitCode + ".");
            }
        }, token);
    }

    /// <summary>
    /// Runs on the UI thread through Progress&lt;string&gt; and handles both logging and progress
    /// parsing for every line.
    /// </summary>
    void OnLog(string line)
    {
        history.AppendLine(line);
        // Example: at 120001 characters the oldest 20001 are removed, leaving the newest 100000.
        if (history.Length > 120000) history.Remove(0, history.Length - 100000);
        if (logText != null)
        {
            // Once the text box grows past the cap, it is replaced with the trimmed history
            // instead of growing further.
            if (logText.TextLength > 120000) logText.Text = history.ToString();
            else logText.AppendText(line + Environment.NewLine);
        }
        var match = Counts.Match(line);
        // Progress lines only move the bar while a run is active.
        if (operation == null || !match.Success) return;
        int done = int.Parse(match.Groups[1].Value), total = int.Parse(match.Groups[2].Value);
        // Ignores totals of zero, done counts above the total and counts that go backwards, so the
        // bar never moves back within a chunk. Example: 3 of 10 gives 30 %.
        if (total < 1 || done > total || done < completed) return;
        completed = done; bar.Style = ProgressBarStyle.Blocks; bar.Value = (int)(100L * done / total);
        count.Text = done + " / " + total + " procesadas · " + bar.Value + " %";
    }

    /// <summary>
    /// Keeps at most one log window: if one is open it is brought to the front, and otherwise a new
    /// one starts with the current history and jumps to its end.
    /// </summary>
    void ShowLogs()
    {
        if (logWindow != null) { logWindow.Activate(); return; }
        logWindow = new Form { Text = "Playlist Audio Downloader · Logs", Icon = Icon, Size = new Size(820, 470), StartPosition = FormStartPosition.CenterParent };
        logText = new TextBox { Dock = DockStyle.Fill, Multiline = true, ReadOnly = true, WordWrap = false, ScrollBars = ScrollBars.Both, BackColor = Ink, ForeColor = Light, Font = new Font("Consolas", 10), Text = history.ToString() };
        logWindow.Controls.Add(logText);
        logWindow.FormClosed += delegate { logWindow = null; logText = null; };
        logWindow.Show(this);
        logText.SelectionStart = logText.TextLength; logText.ScrollToCaret();
    }
}
