using System;
using System.IO;
using System.Linq;
using System.Diagnostics;
using System.Reflection;
using System.Threading;
using System.Windows.Forms;
using Xunit;
public class ProbeTests
{
    static T Field<T>(Station s, string name) { return (T)typeof(Station).GetField(name, BindingFlags.NonPublic | BindingFlags.Instance).GetValue(s); }
    [Fact]
    public void Probe()
    {
        string stubs = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../stubs"));
        string data = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "CALRODOR");
        Directory.CreateDirectory(data);
        Process.Start("ln", "-sf " + stubs + "/spotdl/spotdl " + data + "/spotdl-4.6.0.exe").WaitForExit();
        Station station = null; var ready = new ManualResetEventSlim();
        var t = new Thread(() => { station = new Station(); station.Shown += delegate { ready.Set(); }; Application.Run(station); });
        t.Start(); Assert.True(ready.Wait(30000));
        Func<string> status = () => (string)station.Invoke((Func<string>)(() => Field<Label>(station, "status").Text + " | " + Field<Label>(station, "summary").Text));
        station.BeginInvoke((Action)(() => { Field<TextBox>(station, "link").Text = "https://open.spotify.com/track/4uLU6hMCjMI75M1A2tKUQC"; Field<TextBox>(station, "folder").Text = "/tmp/downloader-tests/out"; Field<Button>(station, "start").PerformClick(); }));
        string log = "";
        for (int i = 0; i < 150; i++)
        {
            Thread.Sleep(100);
            bool answered = (bool)station.Invoke((Func<bool>)(() => {
                foreach (Form f in Application.OpenForms.Cast<Form>().ToArray())
                    if (f.GetType().Name == "MessageBoxForm") { if (!log.Contains("box")) { log += " box:" + f.Text; foreach (Control c in f.Controls) log += " [" + c.GetType().Name + ":" + c.Text + ":" + ((c as Button)?.DialogResult) + "]"; } foreach (Control c in f.Controls) if (c is Button b && b.Text.Contains("Yes")) { b.PerformClick(); return true; } }
                return false; }));
            string s = status(); if (s.Contains("finalizada") || s.Contains("Error")) break;
        }
        log += " final: " + status() + " files: " + string.Join(",", Directory.GetFiles("/tmp/downloader-tests/out"));
        log += " history: " + Field<System.Text.StringBuilder>(station, "history").ToString();
        station.Invoke((Action)(() => station.Close()));
        t.Join(5000);
        Assert.Fail(log);
    }
}
