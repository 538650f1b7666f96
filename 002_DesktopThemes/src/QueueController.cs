/*
 * Receives a customer service agent through dependency injection and, at that moment, attaches
 * handlers to its customer-accounts and customer-queue completion events, so results the agent
 * reports arrive at this controller.
 */
using System;
using System.Windows.Forms;
using Microsoft.Practices.CompositeUI;
using Microsoft.Practices.CompositeUI.Services;
using Microsoft.Practices.CompositeUI.EventBroker;
using Microsoft.Practices.CompositeUI.Utility;
using Microsoft.Practices.CompositeUI.SmartParts;
using Desktop.ServiceAgents;
using Microsoft.Practices.SmartClient.UI;
using Microsoft.Practices.SmartClient.UI.Themes;

namespace Desktop.Themes {
    public class QueueController : Controller {

        /// <summary>
        /// Stays null until the framework injects the agent, so reading CustomerServiceAgent before
        /// injection yields null.
        /// </summary>
        private ICustomerServiceAgent customerAgentService = null;

        [ServiceDependency]
        public ICustomerServiceAgent CustomerServiceAgent {
            // The subscriptions live in the setter because the agent only exists once injection
            // runs; before that the field is null and there is nothing to attach to.
            set {
                customerAgentService = value;

                customerAgentService.GetCustomerAccountsCompleted += new Desktop.ServiceAgents.CustomerProxy.GetCustomerAccountsCompletedEventHandler(customerAgentService_GetCustomerAccountsCompleted);
                customerAgentService.GetCustomerQueueCompleted += new Desktop.ServiceAgents.CustomerProxy.GetCustomerQueueCompletedEventHandler(customerAgentService_GetCustomerQueueCompleted);
            }
            get {
                return customerAgentService;
            }
        }

        void customerAgentService_GetCustomerQueueCompleted(object sender, Desktop.ServiceAgents.CustomerProxy.GetCustomerQueueCompletedEventArgs e) {
            if (CustomerQueueReceived != null) CustomerQueueReceived(this, new DataEventArgs<Desktop.ServiceAgents.CustomerProxy.Customer[]>(e.Result));
        }

        void customerAgentService_GetCustomerAccountsCompleted(object sender, Desktop.ServiceAgents.CustomerProxy.GetCustomerAccountsCompletedEventArgs e) {
            if (CustomerAccountsReceived != null) CustomerAccountsReceived(this, new DataEventArgs<Desktop.ServiceAgents.CustomerProxy.Account[]>(e.Result));
        }

        [EventPublication("CustomerQueueReceived", PublicationScope.Global)]
        public event EventHandler<DataEventArgs<Desktop.ServiceAgents.CustomerProxy.Customer[]>> CustomerQueueReceived;

        [EventPublication("CustomerAccountsReceived", PublicationScope.Global)]
        public event EventHandler<DataEventArgs<Desktop.ServiceAgents.CustomerProxy.Account[]>> CustomerAccountsReceived;
        
    }
}
