/*
 * The customer service agent: calls the customer web service through its proxy and reports each
 * result through the proxy's completion events.
 */
using Desktop.ServiceAgents.CustomerProxy;

namespace Desktop.ServiceAgents
{
    public interface ICustomerServiceAgent
    {
        event GetCustomerQueueCompletedEventHandler GetCustomerQueueCompleted;

        event GetCustomerAccountsCompletedEventHandler GetCustomerAccountsCompleted;

        void GetCustomerQueueAsync();

        void GetCustomerAccountsAsync(int customerId);
    }

    public class CustomerServiceAgent : ICustomerServiceAgent
    {
        /// <summary>
        /// Each agent owns one proxy. Every call and every completion handler goes through it, and
        /// results arrive on the proxy's completion events, not as return values.
        /// </summary>
        private readonly CustomerService proxy = new CustomerService();

        public event GetCustomerQueueCompletedEventHandler GetCustomerQueueCompleted
        {
            // Handlers are attached directly to the proxy's event, and the agent raises nothing
            // itself; removing a handler here removes it from the proxy.
            add { proxy.GetCustomerQueueCompleted += value; }
            remove { proxy.GetCustomerQueueCompleted -= value; }
        }

        public event GetCustomerAccountsCompletedEventHandler GetCustomerAccountsCompleted
        {
            add { proxy.GetCustomerAccountsCompleted += value; }
            remove { proxy.GetCustomerAccountsCompleted -= value; }
        }

        public void GetCustomerQueueAsync()
        {
            // This returns at once; the queue arrives later through GetCustomerQueueCompleted.
            proxy.GetCustomerQueueAsync();
        }

        public void GetCustomerAccountsAsync(int customerId)
        {
            proxy.GetCustomerAccountsAsync(customerId);
        }
    }
}
