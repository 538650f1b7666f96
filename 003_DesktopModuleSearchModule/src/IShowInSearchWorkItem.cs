/*
 * Marks a controller able to display search views by combining IShowInWorkItem<ISearchView> with
 * IWorkItem and adding a get-only workspace.
 */
using Microsoft.Practices.CompositeUI.SmartParts;
using Microsoft.Practices.SmartClient.UI;
using Microsoft.Practices.SmartClient.UI.Themes;

namespace Desktop.Module.SearchModule
{
    /// <summary>
    /// This interface is inteded for WorkItems/Controllers that are intended to DISPLAY VIEWS in the shell<br />
    /// Use the provided static utility method ShowSearchView on a WorkItems that need to show
    /// a view in the Search Module's workspace
    /// </summary>
    public interface IShowInSearchWorkItem : IShowInWorkItem<ISearchView>, IWorkItem
    {
        /// <summary>
        /// The main workspace that is syncronized with the same name workspace in the Search Module
        /// </summary>
        IWorkspace MainWorkspace
        {
            // Declared separately from ISearchWorkItem's member of the same name; a class
            // implementing both interfaces can satisfy each with one public property.
            get;
        }
    }
}
