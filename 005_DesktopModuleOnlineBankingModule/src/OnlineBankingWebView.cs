/*
 * Hosts a docked web browser control as a smart part and exposes only its page-loaded event and
 * its address to the presenter. Composition fills the Presenter property, whose setter hands this
 * control to the presenter as its View; that presenter later sets Url and listens for
 * DocumentCompleted.
 */
using System;
using System.Windows.Forms;
using Microsoft.Practices.CompositeUI.SmartParts;
using Microsoft.Practices.SmartClient.UI;
using Microsoft.Practices.CompositeUI;
using Desktop.Module.OnlineBankingModule.WorkItems;

namespace Desktop.Module.OnlineBankingModule
{
    [SmartPart()]
    public partial class OnlineBankingWebView : UserControl, IOnlineBankingWebView
    {
        public OnlineBankingWebView()
        {
            InitializeComponent();
        }

        [ComponentDependency("OnlineBankingPresenter", CreateIfNotFound = true)]
        public OnlineBankingPresenter Presenter
        {
            set { value.View = this; }
        }

        public event WebBrowserDocumentCompletedEventHandler DocumentCompleted
        {
            add { this.webView1.DocumentCompleted += value; }
            remove { this.webView1.DocumentCompleted -= value; }
        }

        public Uri Url
        {
            // Assigning starts navigation, and its completion is reported later through
            // DocumentCompleted.
            set { this.webView1.Navigate(value); }
            get { return this.webView1.Url; }
        }
    }
}
