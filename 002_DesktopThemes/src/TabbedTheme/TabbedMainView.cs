/*
 * Hosts the tabbed desktop layout: a navigation toolbar stacked above the call-queue panel in a
 * thin top strip, and a deck workspace filling the area below, which is handed to the shell as the
 * main workspace.
 */
using System;
using System.Windows.Forms;
using Microsoft.Practices.CompositeUI;
using Microsoft.Practices.CompositeUI.SmartParts;
using Microsoft.Practices.CompositeUI.Utility;
using Microsoft.Practices.CompositeUI.WinForms;
using Microsoft.Practices.SmartClient.Services;
using Microsoft.Practices.SmartClient.Services.Context;
using Microsoft.Practices.SmartClient.UI;
using Microsoft.Practices.SmartClient.UI.Themes;
using Desktop.Common;
namespace Desktop.Themes.TabbedTheme
{
    [SmartPart()]
    public partial class TabbedMainView : UserControl, IDesktopThemeView
    {
        public TabbedMainView()
        {
            InitializeComponent();
        }

        // -- IDesktopThemeView implementation --

        public IWorkspace MainWorkspace
        {
            get
            {
                return mainWorkspace;
            }
        }

        /// <summary>
        /// This layout has no header area, so the getter returns null and any caller placing views
        /// in the header must check for null first.
        /// </summary>
        public IWorkspace HeaderWorkspace
        {
            get
            {
                return null;
            }
        }

        private void queueView_Load(object sender, EventArgs e)
        {

        }
    }
}
