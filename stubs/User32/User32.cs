// Stand-in for the user32.dll window calls the program makes (SendMessage, PostMessage, ReleaseCapture and the
// WM_SYSCOMMAND sizing command), which Mono lacks. Written from the program's calls only, it does their work inside the
// process: a message to a window handle runs that window's own window procedure (so a form's DefWndProc gets its
// private messages), a posted message runs after the current event, and SC_SIZE resizes the window with the mouse.
using System;
using System.Drawing;
using System.Reflection;
using System.Windows.Forms;

namespace User32
{
    public static class User32
    {
        public const int WM_SYSCOMMAND = 0x0112;
        const int SC_SIZE = 0xF000;

        static readonly MethodInfo NxWndProc = typeof(Control).GetMethod("WndProc", BindingFlags.Instance | BindingFlags.NonPublic);

        /// <summary>
        /// Runs the window procedure of the window with this handle and returns its result; IntPtr.Zero when no window
        /// of this process has the handle. From another thread the call waits for the window's thread.
        /// </summary>
        public static IntPtr SendMessage(IntPtr hWnd, int Msg, IntPtr wParam, IntPtr lParam)
        {
            Control c = hWnd == IntPtr.Zero ? null : Control.FromHandle(hWnd);
            if (c == null || c.IsDisposed)
                return IntPtr.Zero;
            if (c.InvokeRequired)
                return (IntPtr)c.Invoke(new Func<IntPtr>(delegate { return SendMessage(hWnd, Msg, wParam, lParam); }));
            if (Msg == WM_SYSCOMMAND && (wParam.ToInt32() & 0xFFF0) == SC_SIZE && c is Form)
            {
                NxSize((Form)c, wParam.ToInt32() & 0xF);
                return IntPtr.Zero;
            }
            object[] m = { Message.Create(hWnd, Msg, wParam, lParam) };
            NxWndProc.Invoke(c, m);
            return ((Message)m[0]).Result;
        }

        public static int SendMessage(IntPtr hWnd, int Msg, int wParam, int lParam)
        {
            return SendMessage(hWnd, Msg, new IntPtr(wParam), new IntPtr(lParam)).ToInt32();
        }

        /// <summary>
        /// Queues the message for the window's thread: it runs after the current event. False when no window of this
        /// process has the handle.
        /// </summary>
        public static bool PostMessage(IntPtr hWnd, int Msg, IntPtr wParam, IntPtr lParam)
        {
            Control c = hWnd == IntPtr.Zero ? null : Control.FromHandle(hWnd);
            if (c == null || c.IsDisposed || !c.IsHandleCreated)
                return false;
            c.BeginInvoke(new MethodInvoker(delegate { SendMessage(hWnd, Msg, wParam, lParam); }));
            return true;
        }

        /// <summary>
        /// Releases the mouse capture held by any control of the open forms.
        /// </summary>
        public static bool ReleaseCapture()
        {
            foreach (Form f in Application.OpenForms)
                NxRelease(f);
            return true;
        }

        static void NxRelease(Control c)
        {
            if (c.Capture)
                c.Capture = false;
            foreach (Control c1 in c.Controls)
                NxRelease(c1);
        }

        /// <summary>
        /// SC_SIZE: the low four bits name the edge (1 left, 2 right, 3 top, 4 top-left, 5 top-right, 6 bottom,
        /// 7 bottom-left, 8 bottom-right). Like Windows, it returns when the left button is released.
        /// </summary>
        static void NxSize(Form f, int edge)
        {
            Point start = Control.MousePosition;
            Rectangle b = f.Bounds;
            bool left = edge == 1 || edge == 4 || edge == 7, right = edge == 2 || edge == 5 || edge == 8;
            bool top = edge >= 3 && edge <= 5, bottom = edge >= 6;
            f.Capture = true;
            while (!f.IsDisposed && (Control.MouseButtons & MouseButtons.Left) != 0)
            {
                int dx = Control.MousePosition.X - start.X, dy = Control.MousePosition.Y - start.Y;
                Rectangle r = b;
                if (right) r.Width = b.Width + dx;
                if (bottom) r.Height = b.Height + dy;
                if (left) { r.X = b.X + dx; r.Width = b.Width - dx; }
                if (top) { r.Y = b.Y + dy; r.Height = b.Height - dy; }
                r.Width = Math.Max(r.Width, f.MinimumSize.Width);
                r.Height = Math.Max(r.Height, f.MinimumSize.Height);
                if (r != f.Bounds)
                    f.Bounds = r;
                Application.DoEvents();
                System.Threading.Thread.Sleep(15);
            }
            if (!f.IsDisposed)
                f.Capture = false;
        }
    }
}
