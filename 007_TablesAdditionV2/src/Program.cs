using System;
using System.Windows.Forms;

namespace TablesAdditionV2
{
    // Starts the program, as My.MyApplication did in the Visual Basic original.
    static class Program
    {
        [STAThread]
        static void Main()
        {
            Application.EnableVisualStyles();
            Application.SetCompatibleTextRenderingDefault(false);
            Application.Run(new TablesAddition());
        }
    }
}
