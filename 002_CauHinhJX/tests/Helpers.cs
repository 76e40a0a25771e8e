/*
 * Each test class derives from FormTest, so every test gets its own temporary folder holding a
 * copy of every file in stubs/JxServer, made the current directory, and a newly shown form.
 * Dispose closes the form, restores the directory and deletes the copy. Parallel runs are turned
 * off for the assembly because the current directory and Application.OpenForms belong to the whole
 * process.
 */
using System;
using System.IO;
using System.Reflection;
using System.Windows.Forms;
using DevComponents.DotNetBar;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace CauHinhJX.Tests
{
    /// <summary>
    /// Opens the form as Program does, in a fresh copy of the game server stand-in folder (the current folder).
    /// </summary>
    public abstract class FormTest : IDisposable
    {
        /// <summary>
        /// Climbs five levels from the build output to reach the repository's stubs folder.
        /// </summary>
        static readonly string JxServer = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../stubs/JxServer");
        readonly string oldDir = Environment.CurrentDirectory;
        protected readonly string Dir = Path.Combine(Path.GetTempPath(), "jx" + Guid.NewGuid().ToString("N"));
        protected readonly Form Form;

        protected FormTest()
        {
            Directory.CreateDirectory(Dir);
            foreach (string file in Directory.GetFiles(JxServer)) File.Copy(file, Path.Combine(Dir, Path.GetFileName(file)));
            Environment.CurrentDirectory = Dir;
            Form = new frmCauHinhJX();
            Form.Show();
        }

        public void Dispose()
        {
            if (!Form.IsDisposed) Form.Close();
            Environment.CurrentDirectory = oldDir;
            Directory.Delete(Dir, true);
        }

        /// <summary>
        /// Searches nested controls; a name that is not found throws on [0] instead of returning
        /// null.
        /// </summary>
        protected T Get<T>(string name) where T : Control { return (T)Form.Controls.Find(name, true)[0]; }
        protected string Text(string name) { return Get<Control>(name).Text; }
        protected void Type(string name, string text) { Get<Control>(name).Text = text; }
        protected string Ini(string file) { return File.ReadAllText(file); }

        /// <summary>
        /// Goes to the control's tab and clicks it; answers the message box it shows with answer
        /// and returns the box's text ("" if none).
        /// </summary>
        protected string Click(string name, DialogResult answer = DialogResult.OK)
        {
            Control c = Get<Control>(name);
            // Selects every enclosing tab, including outer ones, so the control is shown before it
            // is clicked.
            for (Control p = c; p != null; p = p.Parent)
                if (p is TabControlPanel panel)
                {
                    var tabs = (DevComponents.DotNetBar.TabControl)panel.Parent;
                    tabs.SelectedTabIndex = tabs.Tabs.IndexOf(panel.TabItem);
                }
            string text = "";
            // The timer ticks on the UI thread; a modal box runs its own message loop, so Tick
            // still fires while PerformClick is blocked.
            Timer timer = new Timer { Interval = 50 };
            timer.Tick += delegate
            {
                foreach (Form f in Application.OpenForms)
                    if (f.GetType().Name == "MessageBoxForm")
                    {
                        text = (string)f.GetType().GetField("msgbox_text", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(f);
                        f.DialogResult = answer;
                        f.Close();
                        break;
                    }
            };
            timer.Start();
            // RadioButton does not implement IButtonControl and so has its own PerformClick;
            // finally stops the timer from answering a later box.
            try { if (c is RadioButton) ((RadioButton)c).PerformClick(); else ((IButtonControl)c).PerformClick(); }
            finally { timer.Dispose(); }
            return text;
        }
    }
}
