/*
 * Declares what the search controller exposes beyond IWorkItem: the shared main display area, the
 * user's selected facility and a way to post a status-bar message.
 */
using Desktop.Common.Context;
using Microsoft.Practices.CompositeUI.SmartParts;
using Microsoft.Practices.SmartClient.UI;

namespace Desktop.Module.SearchModule
{
    /// <summary>
    /// the Work Item Interface, it is common to all the parts in the application, it exposes the SearchResult public interface methods
    /// </summary>
    public interface ISearchWorkItem : IWorkItem
    {
        /// <summary>
        /// Main Workspace is synchronized with the same workspace in the shell
        /// </summary>
        IWorkspace MainWorkspace
        {
            // Only a getter is declared, so parts can place views in the workspace but cannot
            // replace it.
            get;
        }

        /// <summary>
        /// returns the target facility currently selected by the user
        /// </summary>
        Target TargetContext
        {
            // Also get-only; it reports the current selection, so read it when needed instead of
            // keeping a copy.
            get;
        }


        /// <summary>
        /// updates the status strip located at the bottom of the screen
        /// </summary>
        /// <param name="newText">new message</param>
        void StatusTextUpdate(string newText);

    }
}
