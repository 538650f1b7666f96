/*
 * Lets the presenter reach the workspace captured by the work item, which stays null until a theme
 * supplies a main workspace.
 */
using Microsoft.Practices.CompositeUI.SmartParts;
using Microsoft.Practices.SmartClient.UI;

namespace Desktop.Module.OnlineBankingModule.WorkItems
{
    /// <summary>
    /// This interface must be added when using Desktop.Common.Window.dll
    /// </summary>
    public interface IOnlineBankingWorkItem : IWorkItem
    {
        IWorkspace Workspace { get; }
    }
}
