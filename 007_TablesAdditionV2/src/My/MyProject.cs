using System;
using InstallerStudysLyceeV1Seldetix;

namespace TablesAdditionV2.My
{
    // The forms this program opens by name, one live instance each, as Visual Basic's My.Forms gives them.
    internal static class MyProject
    {
        internal static class Forms
        {
            [ThreadStatic]
            private static AboutBoxStudys _AboutBox1;

            internal static AboutBoxStudys AboutBox1
            {
                get
                {
                    if (_AboutBox1 == null || _AboutBox1.IsDisposed)
                        _AboutBox1 = new AboutBoxStudys();
                    return _AboutBox1;
                }
            }
        }
    }
}
