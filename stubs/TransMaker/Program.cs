// Stand-in for TransMaker, the sound tool that DMap's menu starts (Programs\TransMaker.exe),
// which cannot be had here: a plain window titled "TransMaker" that does nothing else.
// Mono names a process after its executable (mono-sgen or launcher), so the first start hands
// itself on to Programs/TransMaker (the Mono launcher under that name, built by build.sh): the
// running window is then the process "TransMaker" that DMap looks for.
// Mono's WinForms sets no _NET_WM_PID on its windows, so the window marks itself with its process
// id: DMap's AppActivate stand-in (stubs/VisualBasic/AppActivate.vb) finds it by that id to bring
// it forward. Under Mono, Form.Handle is the X window of the form's client area; its parent is the
// top-level window that carries the mark.
using System;
using System.Diagnostics;
using System.IO;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace TransMaker
{
    internal static class Program
    {
        [STAThread]
        private static void Main(string[] args)
        {
            string exe = typeof(Program).Assembly.Location;
            string named = Path.Combine(Path.GetDirectoryName(exe), "TransMaker");
            if (Array.IndexOf(args, "/named") < 0 && File.Exists(named))
            {
                Process.Start(new ProcessStartInfo(named, "\"" + exe + "\" /named") { UseShellExecute = false });
                return;
            }
            var form = new Form { Text = "TransMaker" };
            IntPtr display = XOpenDisplay(IntPtr.Zero), root, window, children;
            XQueryTree(display, form.Handle, out root, out window, out children, out int count);
            XFree(children);
            long pid = Process.GetCurrentProcess().Id;
            XChangeProperty(display, window, XInternAtom(display, "_NET_WM_PID", false), (IntPtr)6 /* CARDINAL */, 32, 0 /* replace */, ref pid, 1);
            XCloseDisplay(display);
            Application.Run(form);
        }

        [DllImport("libX11.so.6")] private static extern IntPtr XOpenDisplay(IntPtr name);
        [DllImport("libX11.so.6")] private static extern int XQueryTree(IntPtr display, IntPtr window, out IntPtr root, out IntPtr parent, out IntPtr children, out int count);
        [DllImport("libX11.so.6")] private static extern int XFree(IntPtr data);
        [DllImport("libX11.so.6")] private static extern IntPtr XInternAtom(IntPtr display, string name, bool onlyIfExists);
        [DllImport("libX11.so.6")] private static extern int XChangeProperty(IntPtr display, IntPtr window, IntPtr property, IntPtr type, int format, int mode, ref long data, int count);
        [DllImport("libX11.so.6")] private static extern int XCloseDisplay(IntPtr display);
    }
}
