using System;
using System.Collections;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using Xunit;

namespace C1InstallerClass.Tests
{
    /// <summary>
    /// Runs the installer's Uninstall as an install host would, on a Braneria\HomeStuff folder made
    /// under CommonApplicationData (fixed at /usr/share under Mono), and answers its message boxes.
    /// Needs MONO_IOMAP=all for the installer's backslash paths, and a display (xvfb-run).
    /// </summary>
    public class C1InstallerTests : IDisposable
    {
        static readonly string Braneria = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "Braneria");
        static readonly string HomeStuff = Path.Combine(Braneria, "HomeStuff");
        readonly bool madeBraneria = !Directory.Exists(Braneria);

        public C1InstallerTests()
        {
            // A folder that was there before the test may hold real data: it is left alone.
            if (Directory.Exists(HomeStuff)) throw new InvalidOperationException(HomeStuff + " exists already");
        }

        public void Dispose()
        {
            if (Directory.Exists(HomeStuff)) Directory.Delete(HomeStuff, true);
            if (madeBraneria && Directory.Exists(Braneria)) Directory.Delete(Braneria);
        }

        static void MakeFolder()
        {
            foreach (string dir in new[] { "Data", "Pictures", "OldData" }) Directory.CreateDirectory(Path.Combine(HomeStuff, dir));
            foreach (string file in new[] { @"Data/HomeStuff.mdb", @"Pictures/chair.jpg", @"OldData/old.mdb", "HomeStuff.ini" }) File.WriteAllText(Path.Combine(HomeStuff, file), "");
        }

        // Uninstalls, pressing the button named answer on each message box; returns the boxes' texts.
        static List<string> Uninstall(string answer)
        {
            var texts = new List<string>();
            var timer = new Timer { Interval = 100 };
            timer.Tick += (s, e) =>
            {
                Form box = Application.OpenForms.Cast<Form>().FirstOrDefault(f => f.Visible && f.GetType().Name == "MessageBoxForm");
                if (box == null) return;
                texts.Add((string)box.GetType().GetField("msgbox_text", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(box));
                Button button = box.Controls.OfType<Button>().FirstOrDefault(b => b.Text == answer) ?? box.Controls.OfType<Button>().First();
                button.PerformClick();
            };
            timer.Start();
            try { new C1Installer().Uninstall(new Hashtable()); }
            finally { timer.Dispose(); }
            return texts;
        }

        [Fact]
        public void NoDeletesTheWholeFolder()
        {
            MakeFolder();
            List<string> texts = Uninstall("No");
            Assert.Single(texts);
            Assert.False(Directory.Exists(HomeStuff));
        }

        [Fact]
        public void YesKeepsOnlyTheDataFolderAndSaysWhereItIs()
        {
            MakeFolder();
            List<string> texts = Uninstall("Yes");
            Assert.Equal(new[] { "Data" }, Directory.GetFileSystemEntries(HomeStuff).Select(Path.GetFileName));
            Assert.True(File.Exists(Path.Combine(HomeStuff, "Data", "HomeStuff.mdb")));
            Assert.Equal(2, texts.Count);
            Assert.EndsWith(@"\Braneria\HomeStuff\Data", texts[1]);
        }

        [Fact]
        public void NoFolderNoQuestion()
        {
            Assert.Empty(Uninstall("No"));
        }
    }
}
