using System;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Threading;
using System.Windows.Forms;

/// <summary>
/// The downloader's window on a thread running its message loop, as the program runs it, with
/// the spotDL stand-in installed where the program looks for it and the taskkill stand-in on the
/// PATH. The test profile (see the runsettings) starts with FFmpeg prepared
/// unless asked otherwise, and without Deno.
/// </summary>
sealed class Window : IDisposable
{
    public static readonly string Stubs = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../stubs"));
    static readonly string Tools = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), ".spotdl");
    const BindingFlags Flags = BindingFlags.Instance | BindingFlags.NonPublic;
    /// <summary>
    /// A new empty folder that Start downloads into.
    /// </summary>
    public readonly string Destination = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());
    public readonly Station Station;
    static readonly Control Loop = StartLoop();

    public Window(bool prepared = true)
    {
        string data = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "CALRODOR");
        Directory.CreateDirectory(data);
        if (Directory.Exists(Tools)) Directory.Delete(Tools, true);
        Shell("ln", "-sf \"" + Stubs + "/spotdl/spotdl\" \"" + data + "/spotdl-4.6.0.exe\"");
        if (prepared) Shell(data + "/spotdl-4.6.0.exe", "--download-ffmpeg");
        if (!Environment.GetEnvironmentVariable("PATH").StartsWith(Stubs))
            Environment.SetEnvironmentVariable("PATH", Stubs + "/taskkill:" + Environment.GetEnvironmentVariable("PATH"));
        Environment.SetEnvironmentVariable("SPOTDL_CATALOGUE", null);
        Station = (Station)Loop.Invoke((Func<Station>)delegate { var station = new Station(); station.Show(); return station; });
    }

    /// <summary>
    /// Mono posts every await of a Windows Forms program to the thread that first ran a message
    /// loop, so all windows of the tests share this one thread, which runs until the tests end.
    /// </summary>
    static Control StartLoop()
    {
        Control loop = null;
        var ready = new ManualResetEventSlim();
        new Thread(delegate () { loop = new Control(); loop.CreateControl(); ready.Set(); Application.Run(); }) { IsBackground = true }.Start();
        ready.Wait();
        return loop;
    }

    static void Shell(string program, string arguments)
    {
        using (var process = Process.Start(new ProcessStartInfo(program, arguments) { UseShellExecute = false, RedirectStandardOutput = true }))
        {
            process.StandardOutput.ReadToEnd();
            process.WaitForExit();
        }
    }

    /// <summary>
    /// Makes the spotDL stand-in read the shipped catalogue with these tab-separated lines added.
    /// </summary>
    public void Catalogue(params string[] lines)
    {
        string file = Destination + ".tsv";
        File.WriteAllLines(file, File.ReadAllLines(Path.Combine(Stubs, "spotdl", "catalogue.tsv")).Concat(lines));
        Environment.SetEnvironmentVariable("SPOTDL_CATALOGUE", file);
    }

    public T Field<T>(string name) { return (T)typeof(Station).GetField(name, Flags).GetValue(Station); }

    /// <summary>
    /// Reads on the window's thread.
    /// </summary>
    public T Get<T>(Func<T> read) { return (T)Station.Invoke(read); }

    /// <summary>
    /// Acts on the window's thread without waiting, since the action may open a modal box.
    /// </summary>
    public void Do(Action act) { Station.BeginInvoke(act); }

    /// <summary>
    /// The control of the given type showing the text, such as a button that has no field.
    /// </summary>
    public T Find<T>(string text) where T : Control
    {
        Func<Control, T> find = null;
        find = parent => parent.Controls.OfType<T>().FirstOrDefault(control => control.Text == text) ?? parent.Controls.Cast<Control>().Select(find).FirstOrDefault(found => found != null);
        return Get(() => find(Station));
    }

    public string Text(string field) { return Get(() => Field<Control>(field).Text); }

    public void Start(string link)
    {
        Do(delegate { Field<TextBox>("link").Text = link; Field<TextBox>("folder").Text = Destination; Field<Button>("start").PerformClick(); });
    }

    /// <summary>
    /// Waits until the status line reads the text, failing after a minute.
    /// </summary>
    public void Until(string status)
    {
        for (int wait = 0; wait < 600 && !Text("status").StartsWith(status); wait++) Thread.Sleep(100);
        if (!Text("status").StartsWith(status)) throw new TimeoutException("Status: " + Text("status") + " | " + Field<System.Text.StringBuilder>("history"));
    }

    /// <summary>
    /// Waits for a message box and presses its button; returns the box's caption.
    /// </summary>
    public string Answer(string button)
    {
        for (int wait = 0; wait < 600; wait++)
        {
            string caption = Get(delegate
            {
                foreach (Form box in Application.OpenForms.Cast<Form>().Where(form => form.GetType().Name == "MessageBoxForm").ToArray())
                {
                    box.Controls.OfType<Button>().First(choice => choice.Text == button).PerformClick();
                    return box.Text;
                }
                return null;
            });
            if (caption != null) return caption;
            Thread.Sleep(100);
        }
        throw new TimeoutException("No message box opened.");
    }

    public void Dispose()
    {
        Get(delegate { Field<Button>("cancel").PerformClick(); return 0; });
        for (int wait = 0; wait < 100 && Get(() => Field<object>("operation")) != null; wait++) Thread.Sleep(100);
        Get(delegate { Station.Close(); return 0; });
    }
}
