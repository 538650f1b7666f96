/*
 * Supplies the navigation toolbar: an injected presenter is given this view, CreateUIElement turns
 * one application entry into a toolbar element, and RootUIExtesionSite exposes the ToolStrip
 * hosting the toolbar.
 */
using System;
using System.Drawing;
using System.Windows.Forms;
using Microsoft.Practices.CompositeUI;
using Microsoft.Practices.CompositeUI.Utility;
using Microsoft.Practices.CompositeUI.SmartParts;
using Microsoft.Practices.CompositeUI.Services;
using Microsoft.Practices.SmartClient.UI;
using Microsoft.Practices.SmartClient.UI.Presenters;
using Microsoft.Practices.SmartClient.Services.Context;

namespace Desktop.Themes.TabbedTheme
{
    [SmartPart]
    public partial class NavigationTabbedView : UserControl, INavigationView
    {
        public NavigationTabbedView()
        {
            InitializeComponent();
        }

        /// <summary>
        /// The container creates the presenter under that name when none exists, and the setter
        /// only passes this view to it.
        /// </summary>
        [ComponentDependency("NavitationPresenter", CreateIfNotFound = true)]
        public NavigationPresenter Presenter
        {
            set { value.View = this; }

        }

        #region INavigationView Members

        public object CreateUIElement(Microsoft.Practices.SmartClient.Services.Context.ApplicationContext appContext)
        {
            // Entries with a folder become menu items named after the entry, with an image from
            // IconPath; the Bitmap constructor loads that file at once, so a missing or unreadable
            // file throws here. Entries without a folder become separators.
            if (!String.IsNullOrEmpty(appContext.Folder))
            {
                return new ToolStripMenuItem()
                {
                    Image = new Bitmap(
                    String.Format("{0}", appContext.IconPath)),
                    Name = appContext.Name
                };
            }
            else
            {
                return new ToolStripSeparator() { Name = appContext.Folder };
            }
        }
        #endregion

        public object RootUIExtesionSite
        {
            get { return toolStrip; }
        }
    }
}
