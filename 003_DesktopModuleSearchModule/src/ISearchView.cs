/*
 * Defines what a search screen offers its controller: a bindable grid data source and two events,
 * one for a search request and one for a double-clicked grid cell that should open a person's
 * details.
 */
using System.Windows.Forms;
using Microsoft.Practices.SmartClient.UI;
using Microsoft.Practices.SmartClient.UI.Themes;

namespace Desktop.Module.SearchModule
{
    /// <summary>
    /// The Search View Interface is used to communicate with the View exposed by the Work Item to all the parts of the application
    /// </summary>
    public interface ISearchView : IShellView, IView
    {
        /// <summary>
        /// The Data to bind the grid with
        /// </summary>
        object DataSource
        {
            // Typed as object, so any bindable result set fits and no shape is enforced here.
            get;
            set;
        }

        /// <summary>
        /// An event handler to know when the user wants to perform a search
        /// </summary>
        event System.EventHandler ExecuteSearchEvent;

        /// <summary>
        /// handle the double click in order to open the person details
        /// </summary>
        event DataGridViewCellEventHandler OnCellContentDoubleClick;

    }
}
