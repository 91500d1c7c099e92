using System;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using TablesTests;
using Xunit;

namespace TablesAdditionV2.Tests
{
    public class TablesAdditionTests
    {
        static TablesAddition ShownForm()
        {
            var form = new TablesAddition();
            form.Show();
            Ui.PumpUntil(() => false, 500);
            return form;
        }

        /// <summary>
        /// Rebuilding the colour from its ARGB value drops any known-colour name, so Name is the
        /// hex form, such as ffff0000 for red.
        /// </summary>
        static string Colour(RichTextBox box, int index)
        {
            box.Select(index, 1);
            return Color.FromArgb(box.SelectionColor.ToArgb()).Name;
        }

        [Fact]
        public void EachTabShowsItsTableWithTensInRed()
        {
            using (var form = ShownForm())
            {
                Assert.Equal("1", form.TabPage1.Text);
                Assert.Equal("1 + 10 = 11", form.RichTextBox41.Text);
                // The indices pick 1, +, the 1 and 0 of 10, = and the first 1 of 11: units are
                // blue, operators black and tens red.
                Assert.Equal(new[] { "ff0000ff", "ff000000", "ffff0000", "ff0000ff", "ff000000", "ffff0000" },
                    new[] { 0, 2, 4, 5, 7, 9 }.Select(i => Colour(form.RichTextBox41, i)));
            }
        }

        [Fact]
        public void LireReadsTheSelectedTableLineByLineEvenAfterAnotherTabWasPaintedLast()
        {
            Espeak.Reset(0);
            using (var form = ShownForm())
            {
                form.TabControl1.SelectedIndex = 2;
                Ui.PumpUntil(() => false, 300);
                // Repaints the seventh tab's header after table 3 was selected, so the tab drawn
                // last is not the selected one.
                form.TabControl1.Invalidate(form.TabControl1.GetTabRect(6));
                form.TabControl1.Update();
                form.Button1.PerformClick();
                Ui.PumpUntil(() => Espeak.Lines().Count(l => l == "end") == 11, 20000);
            }
            Assert.Equal(Enumerable.Range(0, 11).Select(n => "3 + " + n + " = " + (3 + n)),
                Espeak.Lines().Where(l => l != "end"));
        }

        [Fact]
        public void StopCancelsTheReading()
        {
            Espeak.Reset(2);
            using (var form = ShownForm())
            {
                form.Button1.PerformClick();
                Ui.PumpUntil(() => Espeak.Lines().Length > 0, 10000);
                // With each reading lasting 2 seconds, Stop comes during the first line of table
                // 1, and neither that line's end nor a second line may follow.
                form.Button2.PerformClick();
                Ui.PumpUntil(() => false, 3000);
            }
            Assert.Equal(new[] { "1 + 0 = 1" }, Espeak.Lines());
        }

        /// <summary>
        /// Static fields belong to one application domain, so this starts false in every program
        /// RunProgram starts.
        /// </summary>
        static bool clicked;

        public static string ClickLireAndReadTheMessage()
        {
            var form = Ui.OpenForm<TablesAddition>();
            if (form == null)
                return null;
            if (!clicked)
            {
                clicked = true;
                // Posted rather than called, so this tick returns before Lire runs; later ticks
                // return the message box text, or null until it opens.
                form.BeginInvoke((Action)form.Button1.PerformClick);
                return null;
            }
            return Ui.MessageBoxText();
        }

        [Fact]
        public void WithoutHortensesVoiceLireSaysSoAndReadsNothing()
        {
            Espeak.Reset(0);
            Environment.SetEnvironmentVariable("NO_FRENCH_VOICE", "1");
            try
            {
                Assert.Equal("La voix d'Hortense n'est pas installée. Impossible de lire la table",
                    Ui.RunProgram(typeof(TablesAddition).Assembly.Location, typeof(TablesAdditionTests), nameof(ClickLireAndReadTheMessage)));
            }
            finally
            {
                Environment.SetEnvironmentVariable("NO_FRENCH_VOICE", null);
            }
            Assert.Empty(Espeak.Lines());
        }

        public static string OpenTheAboutBox()
        {
            var form = Ui.OpenForm<TablesAddition>();
            // Clicks only while no about box is open, so later ticks do not open another.
            if (form != null && Ui.OpenForm<InstallerStudysLyceeV1Seldetix.AboutBoxStudys>() == null)
                Ui.Click(form.PictureBox1);
            return Ui.AboutBoxText();
        }

        [Fact]
        public void ThePictureOpensTheAboutBoxWithTheProgramsNameAndVersion()
        {
            Assert.Equal("À propos de TablesAdditionV2|Tables Addition|Version 2.0.0.0",
                Ui.RunProgram(typeof(TablesAddition).Assembly.Location, typeof(TablesAdditionTests), nameof(OpenTheAboutBox)));
        }
    }
}
