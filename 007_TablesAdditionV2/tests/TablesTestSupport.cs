using System;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Threading;
using System.Windows.Forms;

// Shared by the 007 and 008 tests (008 links this file).
namespace TablesTests
{
    // An espeak-ng first on PATH for the tests: the speech stand-in runs for real and hands its texts on to it.
    // It lists the French voice unless NO_FRENCH_VOICE is set, writes an empty wave for -w, and when it reads
    // aloud writes down the text it is handed, lasts SPEAK_SECONDS, then writes "end".
    static class Espeak
    {
        public static readonly string Spoken;

        static Espeak()
        {
            var dir = Path.Combine(Path.GetTempPath(), "tables-espeak-" + Process.GetCurrentProcess().Id);
            Directory.CreateDirectory(dir);
            Spoken = Path.Combine(dir, "spoken.txt");
            var script = Path.Combine(dir, "espeak-ng");
            File.WriteAllText(script, "#!/bin/sh\n" +
                "[ \"$1\" = --voices ] && { [ -n \"$NO_FRENCH_VOICE\" ] || echo ' 5  fr  --/M  French  roa/fr'; exit 0; }\n" +
                "text=$(cat)\n" +
                "while [ $# -gt 0 ]; do [ \"$1\" = -w ] && { printf 'RIFF$\\0\\0\\0WAVEfmt \\20\\0\\0\\0\\1\\0\\1\\0\\42\\126\\0\\0\\104\\254\\0\\0\\2\\0\\20\\0data\\0\\0\\0\\0' > \"$2\"; exit 0; }; shift; done\n" +
                "printf '%s\\n' \"$text\" >> \"$SPOKEN\"\n" +
                "sleep \"${SPEAK_SECONDS:-0}\"\n" +
                "echo end >> \"$SPOKEN\"\n");
            Process.Start("chmod", "+x \"" + script + "\"").WaitForExit();
            Environment.SetEnvironmentVariable("PATH", dir + ":" + Environment.GetEnvironmentVariable("PATH"));
            Environment.SetEnvironmentVariable("SPOKEN", Spoken);
        }

        // Starts afresh: nothing spoken yet, each reading lasting the given seconds.
        public static void Reset(int seconds)
        {
            File.WriteAllText(Spoken, "");
            Environment.SetEnvironmentVariable("SPEAK_SECONDS", seconds.ToString());
        }

        public static string[] Lines()
        {
            return File.ReadAllLines(Spoken);
        }
    }

    static class Ui
    {
        // Lets the forms work until done() or the time is out.
        public static void PumpUntil(Func<bool> done, int milliseconds)
        {
            var clock = Stopwatch.StartNew();
            while (!done() && clock.ElapsedMilliseconds < milliseconds)
            {
                Application.DoEvents();
                Thread.Sleep(20);
            }
        }

        // Runs the program through its own Main in a new application domain, where it is the entry assembly and
        // the speech voices are looked up afresh. Every 100 ms the watcher (a static Func<string>) is called on
        // the program's thread; the first text it returns is handed back, and then the program's forms are closed.
        public static string RunProgram(string exe, Type watcherType, string watcherMethod)
        {
            var domain = AppDomain.CreateDomain("program", null, AppDomain.CurrentDomain.SetupInformation);
            domain.SetData("exe", exe);
            domain.SetData("watcher", watcherType.AssemblyQualifiedName + "|" + watcherMethod);
            domain.DoCallBack(StartProgram);
            return (string)domain.GetData("result");
        }

        static void StartProgram()
        {
            var domain = AppDomain.CurrentDomain;
            var names = ((string)domain.GetData("watcher")).Split('|');
            var watch = (Func<string>)Delegate.CreateDelegate(typeof(Func<string>), Type.GetType(names[0]), names[1]);
            var timer = new System.Windows.Forms.Timer { Interval = 100 };
            timer.Tick += (sender, e) =>
            {
                if (domain.GetData("result") == null)
                    domain.SetData("result", watch());
                if (domain.GetData("result") == null)
                    return;
                // One form a tick, the last opened first, so that a modal one ends before its owner closes.
                var forms = Application.OpenForms.Cast<Form>().ToList();
                if (forms.Count > 0)
                    forms.Last().Close();
            };
            timer.Start();
            domain.ExecuteAssembly((string)domain.GetData("exe"));
        }

        public static T OpenForm<T>() where T : Form
        {
            return Application.OpenForms.OfType<T>().FirstOrDefault();
        }

        // The text of the message box open in this program (Mono's MessageBox is a form), or null.
        public static string MessageBoxText()
        {
            var box = Application.OpenForms.Cast<Form>().FirstOrDefault(f => f.GetType().Name == "MessageBoxForm");
            if (box == null)
                return null;
            var text = (string)box.GetType().GetField("msgbox_text", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance).GetValue(box);
            return text;
        }

        // What the about box shows: its title, product name and version.
        public static string AboutBoxText()
        {
            var about = OpenForm<InstallerStudysLyceeV1Seldetix.AboutBoxStudys>();
            if (about == null)
                return null;
            return about.Text + "|" + about.Controls.Find("LabelProductName", true)[0].Text + "|" + about.Controls.Find("LabelVersion", true)[0].Text;
        }

        public static void Click(Control control)
        {
            typeof(Control).GetMethod("OnClick", System.Reflection.BindingFlags.NonPublic | System.Reflection.BindingFlags.Instance).Invoke(control, new object[] { EventArgs.Empty });
        }
    }
}
