/*
 * Narrows the web view to what the presenter uses: an event raised when a page finishes loading
 * and a URL whose setter starts navigation.
 */
using System;

using Microsoft.Practices.SmartClient.UI;
using System.Windows.Forms;

namespace Desktop.Module.OnlineBankingModule.WorkItems
{
    /// <summary>
    /// Defines the interface that the View must implement and that the Presenter will consume. 
    /// </summary>
    public interface IOnlineBankingWebView : IView
    {
        event WebBrowserDocumentCompletedEventHandler DocumentCompleted;
        Uri Url { get; set; }
    }
}
