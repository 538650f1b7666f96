/*
 * The desktop's start: a form hosting the theme's main view, chosen by the Theme setting, over a
 * root work item holding the services the parts ask for. The modules' work items are shown in the
 * theme before the theme view joins the work item, so the navigation finds their applications.
 */
using System;
using System.Configuration;
using System.Windows.Forms;
using System.Windows.Forms.Design;
using Microsoft.Practices.CompositeUI;
using Microsoft.Practices.SmartClient.Services.Context;
using Microsoft.Practices.SmartClient.UI;
using Microsoft.Practices.SmartClient.UI.Themes;
using Desktop.Module.OnlineBankingModule;
using Desktop.ServiceAgents;
using Desktop.Themes;
using Desktop.Themes.ExplorerTheme;
using Desktop.Themes.TabbedTheme;

namespace Desktop.Shell
{
    public class ShellForm : Form
    {
        [STAThread]
        public static void Main()
        {
            Application.Run(new ShellForm(ConfigurationManager.AppSettings["Theme"]));
        }

        public ShellForm(string theme)
        {
            Text = "Desktop";
            Size = new System.Drawing.Size(800, 600);
            RootWorkItem = new WorkItem();
            RootWorkItem.Services.AddNew<ContextService, IContextService>();
            RootWorkItem.Services.AddNew<CustomerServiceAgent, ICustomerServiceAgent>();
            RootWorkItem.Services.AddNew<UIService, IUIService>();
            RootWorkItem.Items.AddNew<QueueController>();

            Control themeView = theme == "Explorer" ? (Control)new ExplorerMainView() : new TabbedMainView();
            themeView.Dock = DockStyle.Fill;
            new OnlineBankingModuleInit().Load();
            foreach (Type type in WorkitemCatalog.WorkItemTypes)
            {
                ((IShowInWorkItem<IThemeView>)RootWorkItem.Items.AddNew(type)).ShowInView((IThemeView)themeView);
            }
            RootWorkItem.Items.Add(themeView);
            Controls.Add(themeView);
        }

        public WorkItem RootWorkItem { get; private set; }

        protected override void Dispose(bool disposing)
        {
            if (disposing) RootWorkItem.Dispose();
            base.Dispose(disposing);
        }
    }
}
