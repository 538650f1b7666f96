/*
 * Registers this module's application contexts with the context service and, when placed in a
 * desktop theme, captures the theme's main workspace and creates the web view. ShowInView forwards
 * to ShowInTheme, which runs OnStartup before touching the workspace, so contexts from
 * configuration are registered first. Adding the view to Items builds it and its presenter, and
 * the presenter later reads Workspace to show that view.
 */
using System.Configuration;

using Microsoft.Practices.CompositeUI;
using Microsoft.Practices.CompositeUI.EventBroker;
using Microsoft.Practices.CompositeUI.SmartParts;
using Microsoft.Practices.CompositeUI.Utility;
using Microsoft.Practices.SmartClient.UI;
using Microsoft.Practices.SmartClient.Services.Context;
using Desktop.Module.OnlineBankingModule.WorkItems;
using Desktop.Common;
using Desktop.Common.Configuration;
using Microsoft.Practices.SmartClient.UI.Themes;

namespace Desktop.Module.OnlineBankingModule
{
    public class OnlineBankingWorkItem :
        WorkItem, IShowInThemeWorkItem, IShowInWorkItem<IThemeView>, IOnlineBankingWorkItem
    {
        #region IShowInWorkItem<IThemeView> Members

        /// <summary>
        /// This method must be implemented by any modules using Desktop.Common.Window.dll.
        /// </summary>
        /// <param name="themeView"></param>
        public void ShowInView(IThemeView themeView)
        {
            // no need to pass the view here since it will only be invoked when
            // desktop client application is being used
            ShowInTheme(themeView as IDesktopThemeView);           
        }

        #endregion

        #region IShowInThemeWorkItem Members

        /// <summary>
        /// This method must be implemented by any modules using Desktop.Common.Window.dll.
        /// </summary>
        /// <param name="themeView"></param>
        public void ShowInTheme(IDesktopThemeView themeView)
        {
            // register application context specified in the configuration file.
            OnStartup();

            // Without a main workspace no view is created and Workspace stays null, so the
            // presenter's display step shows nothing.
            if (themeView.MainWorkspace != null)
            {
                contentWorkspace = themeView.MainWorkspace;

                // Building the view also builds its presenter through the view's Presenter
                // dependency, so the presenter's command and event subscriptions exist only from
                // this point.
                this.Items.AddNew<OnlineBankingWebView>();

            }
        }

        #endregion

        /// <summary>
        /// Register Application Context which specified in the configuration file.
        /// The configuration file contains a list of Application Contexts
        /// that come with the SmartClient Application.
        /// These Application Contexts will be passed on to process.
        /// </summary>
        private void OnStartup()
        {
            // Reads the service from the work item's own services rather than from the injected
            // contextService field.
            IContextService contextService = this.Services.Get<IContextService>();

            // The section is looked up by the runtime class name, so for this class the
            // configuration must hold an applications section named OnlineBankingWorkItem.
            ApplicationsSection appSection = (ApplicationsSection)ConfigurationManager.GetSection(GetType().Name);

            // for each application, register application context for context service
            foreach (ApplicationElement applicationElement in appSection.Applications)
            {
                // convert element into application context
                ApplicationContext context = applicationElement.ToAppContext(this);

                // register application context to context service
                contextService.ApplicationContexts.Add(context);
            }
        }

        [ServiceDependency]
        public IContextService ContextService
        {
            set { contextService = value; }
        }

        IWorkspace contentWorkspace;
        IContextService contextService = null;

        public IWorkspace Workspace
        {
            get { return contentWorkspace; }
        }
    }
}
