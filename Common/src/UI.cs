/*
 * The smart client UI contracts the modules and themes build on: views, work items that show
 * themselves in a theme, presenters and controllers that the work item builds, the catalog the
 * modules register their work items in, and the web view control.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Windows.Forms;
using Microsoft.Practices.CompositeUI;
using Microsoft.Practices.CompositeUI.SmartParts;

namespace Microsoft.Practices.SmartClient.UI
{
    public interface IView
    {
    }

    public interface IShellView
    {
    }

    public interface IWorkItem
    {
        ServiceCollection Services { get; }
    }

    public interface IShowInWorkItem<TView>
    {
        void ShowInView(TView view);
    }

    /// <summary>
    /// The work item that builds the presenter gives it its WorkItem; the view hands itself over
    /// through View.
    /// </summary>
    public abstract class Presenter<TView, TWorkItem>
    {
        private TView view;

        [ServiceDependency]
        public TWorkItem WorkItem { get; set; }

        public TView View
        {
            get { return view; }
            set
            {
                if (view != null) OnViewRemoved();
                view = value;
                if (view != null) OnViewAdded();
            }
        }

        protected virtual void OnViewAdded()
        {
        }

        protected virtual void OnViewRemoved()
        {
        }
    }

    public class Controller
    {
        [ServiceDependency]
        public WorkItem WorkItem { get; set; }
    }

    public abstract class SmartClientModuleInit : ModuleInit
    {
    }

    /// <summary>
    /// The work item types the loaded modules registered; the shell creates each one and shows
    /// it in the theme.
    /// </summary>
    public static class WorkitemCatalog
    {
        private static readonly List<Type> workItemTypes = new List<Type>();

        public static IEnumerable<Type> WorkItemTypes
        {
            get { return workItemTypes; }
        }

        public static void RegisterWorkItem<TWorkItem>() where TWorkItem : WorkItem
        {
            if (!workItemTypes.Contains(typeof(TWorkItem))) workItemTypes.Add(typeof(TWorkItem));
        }
    }
}

namespace Microsoft.Practices.SmartClient.UI.Themes
{
    public interface IThemeView
    {
    }

    public interface IDesktopThemeView : IThemeView
    {
        IWorkspace MainWorkspace { get; }

        IWorkspace HeaderWorkspace { get; }
    }

    public interface IShowInThemeWorkItem
    {
        void ShowInTheme(IDesktopThemeView themeView);
    }
}

namespace Microsoft.Practices.SmartClient.UI.Presenters
{
    using Microsoft.Practices.SmartClient.Services.Context;

    public interface INavigationView
    {
        object CreateUIElement(ApplicationContext appContext);

        object RootUIExtesionSite { get; }
    }

    /// <summary>
    /// Puts one element per application context on the view's extension site; choosing an
    /// element runs the application's command.
    /// </summary>
    public class NavigationPresenter : Presenter<INavigationView, WorkItem>
    {
        [ServiceDependency]
        public IContextService ContextService { get; set; }

        protected override void OnViewAdded()
        {
            foreach (ApplicationContext context in ContextService.ApplicationContexts)
            {
                ApplicationContext application = context;
                object element = View.CreateUIElement(application);
                EventHandler click = delegate { application.WorkItem.Commands[application.Command].Execute(); };
                ToolStrip toolStrip = View.RootUIExtesionSite as ToolStrip;
                if (toolStrip != null)
                {
                    ((ToolStripItem)element).Click += click;
                    toolStrip.Items.Add((ToolStripItem)element);
                }
                else
                {
                    ((Control)element).Click += click;
                    ((Control)View.RootUIExtesionSite).Controls.Add((Control)element);
                }
            }
        }
    }
}

namespace Microsoft.Practices.SmartClient.UI.Design
{
    /// <summary>
    /// Design-time helper of a view; the work item gives the view its presenter at run time.
    /// </summary>
    public class PresenterProvider : Component, ISupportInitialize
    {
        public PresenterProvider(IContainer container)
        {
            container.Add(this);
        }

        public void BeginInit()
        {
        }

        public void EndInit()
        {
        }
    }
}

namespace Microsoft.Practices.SmartClient.Web
{
    /// <summary>
    /// Url reports the address last asked for until the browser engine reports its own, as
    /// where no engine is installed.
    /// </summary>
    public class WebView : WebBrowser
    {
        private Uri requested;

        public new void Navigate(Uri url)
        {
            requested = url;
            base.Navigate(url);
        }

        public new Uri Url
        {
            get { return base.Url ?? requested; }
            set { requested = value; base.Url = value; }
        }
    }
}
