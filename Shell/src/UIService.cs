/*
 * Shows the parts' messages and errors in message boxes; the designer-only members do nothing.
 */
using System;
using System.Collections;
using System.Windows.Forms;
using System.Windows.Forms.Design;

namespace Desktop.Shell
{
    public class UIService : IUIService
    {
        /// <summary>
        /// The table starts empty, and nothing in this class fills it.
        /// </summary>
        public IDictionary Styles { get; } = new Hashtable();

        public void ShowMessage(string message)
        {
            MessageBox.Show(message);
        }

        public void ShowMessage(string message, string caption)
        {
            MessageBox.Show(message, caption);
        }

        public DialogResult ShowMessage(string message, string caption, MessageBoxButtons buttons)
        {
            return MessageBox.Show(message, caption, buttons);
        }

        public void ShowError(string message)
        {
            // Errors are shown as plain message boxes, with no caption and no error icon.
            ShowMessage(message);
        }

        public void ShowError(Exception ex)
        {
            // Only the exception's Message is shown, not its stack trace or inner exceptions.
            ShowMessage(ex.Message);
        }

        public void ShowError(Exception ex, string message)
        {
            // Only the given message is shown; the exception is not displayed.
            ShowMessage(message);
        }

        public DialogResult ShowDialog(Form form)
        {
            // The form is shown as a dialog without an explicit owner, matching
            // GetDialogOwnerWindow returning null.
            return form.ShowDialog();
        }

        public bool CanShowComponentEditor(object component)
        {
            // Each designer-only member reports that nothing was shown, and SetUIDirty does
            // nothing.
            return false;
        }

        public bool ShowComponentEditor(object component, IWin32Window parent)
        {
            return false;
        }

        public IWin32Window GetDialogOwnerWindow()
        {
            return null;
        }

        public void SetUIDirty()
        {
        }

        public bool ShowToolWindow(Guid toolWindow)
        {
            return false;
        }
    }
}
