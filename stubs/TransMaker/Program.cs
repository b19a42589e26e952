// Stand-in for TransMaker, the sound tool that DMap's menu starts (Programs\TransMaker.exe),
// which cannot be had here: a plain window titled "TransMaker" that does nothing else.
using System;
using System.Windows.Forms;

namespace TransMaker
{
    internal static class Program
    {
        [STAThread]
        private static void Main()
        {
            Application.Run(new Form { Text = "TransMaker" });
        }
    }
}
