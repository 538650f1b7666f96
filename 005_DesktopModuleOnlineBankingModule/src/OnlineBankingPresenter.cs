/*
 * Moves the selected customer between the desktop shell and the embedded web page. Shell context
 * changes are wrapped as target contexts and republished, and that same topic feeds lastTarget.
 * When the page finishes loading, that cached customer, or else the last registered target
 * context, is published for the web side. The ShowOnlineBanking command shows the view in the work
 * item's workspace and navigates it, which in turn triggers the page-loaded path.
 */
using System;
using Microsoft.Practices.CompositeUI.Commands;
using Microsoft.Practices.CompositeUI.EventBroker;
using Microsoft.Practices.SmartClient.UI;
using System.Windows.Forms;
using Microsoft.Practices.SmartClient.Services.Context;
using Microsoft.Practices.CompositeUI.Utility;
using Microsoft.Practices.CompositeUI;
using System.Diagnostics;
using Desktop.Common.Context;
using System.Windows.Forms.Design;
using Desktop.Common;

namespace Desktop.Module.OnlineBankingModule
{
    public class OnlineBankingPresenter : Presenter<WorkItems.IOnlineBankingWebView, WorkItems.IOnlineBankingWorkItem>
    {
        #region Fields
        IContextService contextService = null;
        /// <summary>
        /// Last customer received on the TargetContextChange topic; null until the first change, in
        /// which case OnDocumentCompleted falls back to the context service.
        /// </summary>
        Target lastTarget;
        #endregion

        protected override void OnViewAdded()
        {

            // Each finished page load, including the one started by
            // DisplayOnlineBankingApplication, runs OnDocumentCompleted.
            View.DocumentCompleted += new WebBrowserDocumentCompletedEventHandler(OnDocumentCompleted);
        }

        protected override void OnViewRemoved()
        {
            // A fresh delegate to the same method compares equal, so this removes the handler
            // added in OnViewAdded.
            View.DocumentCompleted -= new WebBrowserDocumentCompletedEventHandler(OnDocumentCompleted);
        }

        [ServiceDependency]
        public IContextService CtxService
        {
            set { contextService = value; }
        }

        [CommandHandler("ShowOnlineBanking")]
        public void ShowOnlineBankingHandler(object sender,
                                       System.EventArgs e)
        {
            try
            {
                Target currentTarget = null;
                // Keeps only the last registered context; with none, null is passed on and a blank
                // target is used.
                foreach (TargetContext targetContext in contextService.TargetContexts)
                {
                    currentTarget = (Target)targetContext.ContextData;
                }
                
                DisplayOnlineBankingApplication(currentTarget);
            }
            catch (Exception ex)
            {
                // Any failure, such as ContextData not being a Target, is shown to the user
                // instead of leaving the command handler.
                WorkItem.Services.Get<IUIService>().ShowMessage(ex.Message);
            }            
        }


        public void DisplayOnlineBankingApplication(Target target)
        {            
            string targetContextKey = string.Empty;
            if (target != null)
            {
                targetContextKey = "onlinebankingtargetcontextKey" + target.ID;
            }
            else
            {
                target = new Target();
                targetContextKey = "blanktarget";
            }

            if (WorkItem.Workspace != null)
            {
                WorkItem.Workspace.Show(View);
                // Navigation completes asynchronously and then raises DocumentCompleted, which
                // sends the current target to the page.
                View.Url = new Uri("http://localhost:3705/Desktop.SampleWebApplication/Default.aspx");
            }

            if (target != null)
            {
                Trace.TraceInformation("Navigating to {0} {1}'s Information in Online Banking ", 
                    target.FirstName, target.LastName);                
            }
        }



        /// <summary>
        /// Runs on the UI thread; the new TargetContext is keyed by the customer's last name.
        /// </summary>
        [EventSubscription("ContextChangedEvent", Thread = ThreadOption.UserInterface)]
        public void OnContextChange(object sender, DataEventArgs<Target> e)
        {
            //publishes the target as a global target context
            TargetContext tc = new TargetContext(e.Data.LastName, e.Data);
            if (TargetContextChangedForShell != null)
            {
                // Because this presenter also subscribes to TargetContextChange, this publication
                // also updates lastTarget through OnTargetContextChange.
                TargetContextChangedForShell(this, new DataEventArgs<TargetContext>(tc));
            }
        }

        [EventSubscription("TargetContextChange")]
        public void OnTargetContextChange(object sender, DataEventArgs<TargetContext> e)
        {
            // ContextData must be a Target or null; any other type makes the cast throw.
            lastTarget = (Target)e.Data.ContextData;
        }

        

        public void OnDocumentCompleted(object sender, WebBrowserDocumentCompletedEventArgs args)
        {           
            Target currentTarget = null;
            if (lastTarget == null)
            {
                foreach (TargetContext context in contextService.TargetContexts)
                {
                    currentTarget = (Target)context.ContextData;
                }
            }
            else
            {
                currentTarget = lastTarget;
            }

            if (TargetContextChangedForWeb != null)
            {
                // currentTarget can be null when no target has been cached and the context service
                // holds none.
                TargetContextChangedForWeb(
                    this, new DataEventArgs<Target>(currentTarget));
            }
        }

        [EventPublication("TargetContextChangedEvent", PublicationScope.Global)]
        public event EventHandler<DataEventArgs<Target>> TargetContextChangedForWeb;

        [EventPublication("TargetContextChange", PublicationScope.Global)]
        public event EventHandler<DataEventArgs<TargetContext>> TargetContextChangedForShell;
    }
}
