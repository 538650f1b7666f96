/*
 * Registers OnlineBankingWorkItem in the work item catalog when the shell loads this module;
 * nothing else happens at load time.
 */
using Microsoft.Practices.SmartClient.UI;
using Microsoft.Practices.CompositeUI.WinForms;

namespace Desktop.Module.OnlineBankingModule
{
    /// <summary>
    /// The class must be implemented when using Desktop.Common.Window.dll.
    /// It registers the WorkItem of this module.
    /// </summary>
    public class OnlineBankingModuleInit : SmartClientModuleInit
    {
        public override void Load()
        {
            // register work item
            WorkitemCatalog.RegisterWorkItem<OnlineBankingWorkItem>();
        }
    }
}
