using System;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using TablesTests;
using Xunit;

namespace TablesMultiplicationV3.Tests
{
    public class TablesMultiplicationTests
    {
        static TablesMultiplication ShownForm()
        {
            var form = new TablesMultiplication();
            form.Show();
            Ui.PumpUntil(() => false, 500);
            return form;
        }

        /// <summary>
        /// Going through ToArgb makes Name the hex form, for example ff008000 for green, whatever
        /// colour name the box kept.
        /// </summary>
        static string Colour(RichTextBox box, int index)
        {
            box.Select(index, 1);
            return Color.FromArgb(box.SelectionColor.ToArgb()).Name;
        }

        [Fact]
        public void EachTabShowsItsTableWithHundredsInGreenAndTensInRed()
        {
            using (var form = ShownForm())
            {
                Assert.Equal("10", form.TabPage10.Text);
                Assert.Equal("10 x 10 = 100", form.RichTextBox100.Text);
                // Indices 0, 3, 5, 8, 10 and 11 of "10 x 10 = 100" are the tens of each 10, x, =,
                // and the hundreds and tens of 100: tens red, hundreds green, operators black.
                Assert.Equal(new[] { "ffff0000", "ff000000", "ffff0000", "ff000000", "ff008000", "ffff0000" },
                    new[] { 0, 3, 5, 8, 10, 11 }.Select(i => Colour(form.RichTextBox100, i)));
            }
        }

        [Fact]
        public void LireReadsTheSelectedTable()
        {
            Espeak.Reset(0);
            using (var form = ShownForm())
            {
                form.TabControl1.SelectedIndex = 2;
                Ui.PumpUntil(() => false, 300);
                // Redraws the seventh tab's header once table 3 is selected, so Lire must follow
                // the selection and not the last tab painted.
                form.TabControl1.Invalidate(form.TabControl1.GetTabRect(6));
                form.TabControl1.Update();
                form.Button1.PerformClick();
                Ui.PumpUntil(() => Espeak.Lines().Contains("end"), 10000);
            }
            // The whole table goes to espeak-ng in one run: its lines are joined by ". ", x is
            // spoken as fois, and a single end follows.
            Assert.Equal(new[] { "3 fois 0 = 0. 3 fois 1 = 3. 3 fois 2 = 6. 3 fois 3 = 9. 3 fois 4 = 12. 3 fois 5 = 15. 3 fois 6 = 18. 3 fois 7 = 21. 3 fois 8 = 24. 3 fois 9 = 27. 3 fois 10 = 30", "end" },
                Espeak.Lines());
        }

        [Fact]
        public void StopCancelsTheReading()
        {
            Espeak.Reset(2);
            using (var form = ShownForm())
            {
                form.Button1.PerformClick();
                Ui.PumpUntil(() => Espeak.Lines().Length > 0, 10000);
                // Readings last 2 seconds here, so Stop arrives while table 1 is being spoken and
                // its end line must never appear.
                form.Button2.PerformClick();
                Ui.PumpUntil(() => false, 3000);
            }
            // Table 1 starts each line with "une fois" where the others use the bare number.
            Assert.Equal(new[] { "une fois 0 = 0. une fois 1 = 1. une fois 2 = 2. une fois 3 = 3. une fois 4 = 4. une fois 5 = 5. une fois 6 = 6. une fois 7 = 7. une fois 8 = 8. une fois 9 = 9. une fois 10 = 10" },
                Espeak.Lines());
        }

        static bool clicked;

        public static string ClickLireAndReadTheMessage()
        {
            var form = Ui.OpenForm<TablesMultiplication>();
            if (form == null)
                return null;
            if (!clicked)
            {
                clicked = true;
                // The first call only posts the click and returns null, so the tick finishes
                // before Lire runs; clicked keeps later calls from clicking again.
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
                    Ui.RunProgram(typeof(TablesMultiplication).Assembly.Location, typeof(TablesMultiplicationTests), nameof(ClickLireAndReadTheMessage)));
            }
            finally
            {
                Environment.SetEnvironmentVariable("NO_FRENCH_VOICE", null);
            }
            Assert.Empty(Espeak.Lines());
        }

        public static string OpenTheAboutBox()
        {
            var form = Ui.OpenForm<TablesMultiplication>();
            // Ui.Click raises the protected OnClick through reflection, and the check on an open
            // about box keeps later ticks from opening another.
            if (form != null && Ui.OpenForm<InstallerStudysLyceeV1Seldetix.AboutBoxStudys>() == null)
                Ui.Click(form.PictureBox1);
            return Ui.AboutBoxText();
        }

        [Fact]
        public void ThePictureOpensTheAboutBoxWithTheProgramsNameAndVersion()
        {
            Assert.Equal("À propos de TablesMultiplicationV3|Tables Multiplication|Version 3.0.0.0",
                Ui.RunProgram(typeof(TablesMultiplication).Assembly.Location, typeof(TablesMultiplicationTests), nameof(OpenTheAboutBox)));
        }
    }
}
