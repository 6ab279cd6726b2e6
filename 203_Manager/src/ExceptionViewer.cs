/*
 * Shows an exception in a modal Windows Forms error dialog, wrapped with the given title as its
 * message, and disposes the dialog afterwards.
 */
using System;
using System.Windows.Forms;
using Manager.Properties;

namespace Manager
{
    static class ExceptionViewer
    {
        public static void Show(Exception ex, string title)
        {
            using (var errorWindow = new ThreadExceptionDialog(new ApplicationException(title, ex)))
            {
                errorWindow.Text = TextResources.LornezoAdministrationConsole;
                errorWindow.ShowDialog();
            }
        }
    }
}
