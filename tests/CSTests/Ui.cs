using System;
using System.Collections.Generic;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;

namespace CSTests
{
    /// <summary>
    /// Reaches a form's controls by name, and answers the modal forms (message boxes, file
    /// dialogs) that an action opens, from a timer, so that no test waits on them.
    /// </summary>
    static class Ui
    {
        public static T Find<T>(Form form, string name) where T : Control
        {
            return (T)form.Controls.Find(name, true).Single();
        }

        /// <summary>
        /// Raises a control's event as the user's mouse or keys would, through its On... method.
        /// </summary>
        public static void Raise(Control control, string handler, EventArgs e)
        {
            typeof(Control).GetMethod(handler, BindingFlags.Instance | BindingFlags.NonPublic).Invoke(control, new object[] { e });
        }

        public static List<Form> AnswerModals(Action action, Action<Form> answer = null)
        {
            HashSet<Form> before = new HashSet<Form>(Application.OpenForms.Cast<Form>());
            List<Form> opened = new List<Form>();
            using (Timer timer = new Timer { Interval = 50 })
            {
                timer.Tick += (sender, e) =>
                {
                    foreach (Form modal in Application.OpenForms.Cast<Form>().Where(f => f.Visible && !before.Contains(f) && !opened.Contains(f)).ToArray())
                    {
                        opened.Add(modal);
                        (answer ?? (f => f.Close()))(modal);
                    }
                };
                timer.Start();
                action();
            }
            return opened;
        }

        /// <summary>
        /// Answers a file dialog as a user would: types the path as the file name and confirms.
        /// </summary>
        public static Action<Form> ChooseFile(string path)
        {
            return dialog =>
            {
                AllControls(dialog).OfType<ComboBox>().First(box => box.DropDownStyle == ComboBoxStyle.DropDown).Text = path;
                ((Button)dialog.AcceptButton).PerformClick();
            };
        }

        private static IEnumerable<Control> AllControls(Control parent)
        {
            foreach (Control child in parent.Controls)
            {
                yield return child;
                foreach (Control grandchild in AllControls(child))
                {
                    yield return grandchild;
                }
            }
        }

        /// <summary>
        /// The text of a message box, as Mono's message box form keeps it.
        /// </summary>
        public static string MessageText(Form box)
        {
            return (string)box.GetType().GetField("msgbox_text", BindingFlags.Instance | BindingFlags.NonPublic).GetValue(box);
        }
    }
}
