/*
 * Hosts the explorer desktop layout: a top strip with the call-queue panel left of a header deck
 * workspace, and below it the navigator panel left of the main deck workspace; both deck
 * workspaces are exposed to the shell as IDesktopThemeView workspaces.
 */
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

namespace Desktop.Themes.ExplorerTheme
{
    [SmartPart()]
    public partial class ExplorerMainView : UserControl, IDesktopThemeView
    {
        public ExplorerMainView()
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
        /// Here a real header area exists, so views placed in it appear beside the queue panel.
        /// </summary>
        public IWorkspace HeaderWorkspace
        {
            get 
            {
                return headerWorkspace;
            }
        }
    }
}
