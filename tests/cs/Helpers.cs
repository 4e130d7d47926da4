using System;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;

namespace shopmanager.Tests
{
    static class Helpers
    {
        /// <summary>
        /// Runs act while answering the modal windows it opens: a message box is noted by its text and closed with
        /// reply, a form is noted by its type name and handed to answer, which runs in the form's own loop (so that the
        /// message boxes it opens are answered too), or else closed with reply.
        /// </summary>
        public static List<string> Modal(Action act, Action<Form> answer = null, DialogResult reply = DialogResult.OK)
        {
            var seen = new List<string>();
            var done = new HashSet<Form>();
            Exception error = null;
            var t = new Timer { Interval = 50 };
            t.Tick += delegate
            {
                foreach (Form m in Application.OpenForms.Cast<Form>().Where(m => m.Modal && m.Visible && done.Add(m)).ToArray())
                {
                    var text = m.GetType().GetField("msgbox_text", BindingFlags.Instance | BindingFlags.NonPublic);
                    seen.Add(text != null ? (string)text.GetValue(m) : m.GetType().Name);
                    if (text == null && answer != null)
                        m.BeginInvoke(new MethodInvoker(() => { try { answer(m); } catch (Exception e) { error = e; m.Close(); } }));
                    else
                        m.DialogResult = reply;
                }
            };
            t.Start();
            try { act(); } finally { t.Dispose(); }
            if (error != null) throw new Exception("answer failed", error);
            return seen;
        }

        /// <summary>
        /// Logs in on the Load window as workerID; the main window, or null when the login is refused (seen gets the
        /// message boxes).
        /// </summary>
        public static Form1 LogIn(string workerID = "1000", string psd = "123456", List<string> seen = null)
        {
            var load = new Load();
            load.Show();
            ((ComboBox)load.Controls["comboBox1"]).SelectedValue = workerID;
            load.Controls["textBox1"].Text = psd;
            var s = Modal(((Button)load.Controls["button1"]).PerformClick);
            if (seen != null) seen.AddRange(s);
            return Application.OpenForms.OfType<Form1>().SingleOrDefault();
        }
    }
}
