/*
 * The explorer theme's navigator: one child view per application, stacked top to bottom; the
 * injected presenter is given this view and puts the children on its panel.
 */
using System.Windows.Forms;
using Microsoft.Practices.CompositeUI;
using Microsoft.Practices.CompositeUI.SmartParts;
using Microsoft.Practices.SmartClient.UI.Presenters;

namespace Desktop.Themes.ExplorerTheme
{
    [SmartPart]
    public class OutlookNavigatorParentView : UserControl, INavigationView
    {
        /// <summary>
        /// Top-down flow filling the whole control stacks each application's button under the one
        /// added before it, in the order the presenter adds them.
        /// </summary>
        private readonly FlowLayoutPanel panel = new FlowLayoutPanel { Dock = DockStyle.Fill, FlowDirection = FlowDirection.TopDown };

        public OutlookNavigatorParentView()
        {
            Controls.Add(panel);
        }

        /// <summary>
        /// There is only a setter, and it just hands this view to the presenter. Presenter.View
        /// then calls OnViewAdded, which fills the panel, so the panel has to exist by then, as the
        /// field initializer ensures.
        /// </summary>
        [ComponentDependency("NavitationPresenter", CreateIfNotFound = true)]
        public NavigationPresenter Presenter
        {
            set { value.View = this; }
        }

        public object CreateUIElement(Microsoft.Practices.SmartClient.Services.Context.ApplicationContext appContext)
        {
            return new OutlookNavigatorChildView(appContext);
        }

        /// <summary>
        /// The site is the panel and not a ToolStrip, so the presenter takes its Control branch:
        /// each button gets the Click handler and is added to the panel's Controls.
        /// </summary>
        public object RootUIExtesionSite
        {
            get { return panel; }
        }
    }

    public class OutlookNavigatorChildView : Button
    {
        public OutlookNavigatorChildView(Microsoft.Practices.SmartClient.Services.Context.ApplicationContext appContext)
        {
            // Name is set to the application name, so the button can be found by that name in the
            // control tree, as the Explorer test does.
            Name = appContext.Name;
            Text = appContext.Name;
            AutoSize = true;
        }
    }
}
