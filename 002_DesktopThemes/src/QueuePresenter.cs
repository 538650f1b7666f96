/*
 * Drives the call-queue panel: each timer tick asks the customer service agent for the queue, the
 * customer at the current position is shown, Next moves on, and Accept stops the timer, asks for
 * the customer's accounts and publishes the customer as the desktop's target.
 */
using System;
using Microsoft.Practices.CompositeUI;
using Microsoft.Practices.CompositeUI.EventBroker;
using Microsoft.Practices.CompositeUI.Utility;
using Microsoft.Practices.SmartClient.UI;
using Desktop.Common.Context;
using Desktop.ServiceAgents;
using Desktop.ServiceAgents.CustomerProxy;

namespace Desktop.Themes {
    public interface IQueueView {
        event EventHandler Tick;
        event EventHandler Accept;
        event EventHandler Next;
        void StopTimer();
        bool EnableAcceptCall { set; }
        bool EnableNext { set; }
        string CustomerName { set; }
        int QueueId { get; set; }
    }

    public class QueuePresenter : Presenter<IQueueView, WorkItem> {
        /// <summary>
        /// The queue starts as an empty array and not null, so ShowCustomer and Next work before
        /// the first queue arrives.
        /// </summary>
        private Customer[] queue = new Customer[0];
        private int position = 0;

        [ServiceDependency]
        public ICustomerServiceAgent CustomerServiceAgent { get; set; }

        [EventPublication("ContextChangedEvent", PublicationScope.Global)]
        public event EventHandler<DataEventArgs<Target>> ContextChanged;

        protected override void OnViewAdded() {
            // A tick only starts a request; the queue comes back later through
            // CustomerQueueReceived.
            View.Tick += delegate { CustomerServiceAgent.GetCustomerQueueAsync(); };
            // Next only increments the position, and ShowCustomer wraps it. With 2 customers,
            // position goes from 1 to 2, and ShowCustomer resets it to 0.
            View.Next += delegate { position++; ShowCustomer(); };
            View.Accept += OnAccept;
        }

        /// <summary>
        /// This handler is delivered on the UI thread because it writes to the view. A new queue
        /// replaces the old one but position is kept, so the same index is shown again if it still
        /// exists.
        /// </summary>
        [EventSubscription("CustomerQueueReceived", Thread = ThreadOption.UserInterface)]
        public void OnCustomerQueueReceived(object sender, DataEventArgs<Customer[]> e) {
            queue = e.Data;
            ShowCustomer();
        }

        private void ShowCustomer() {
            // This also handles a queue that shrank between ticks: position 3 with a new queue of
            // 2 goes back to 0.
            if (position >= queue.Length) position = 0;
            if (queue.Length > 0) {
                View.CustomerName = queue[position].FirstName + " " + queue[position].LastName;
                View.QueueId = queue[position].QueueId;
            }
            // Next is enabled only when there is a second customer to move to.
            View.EnableAcceptCall = queue.Length > 0;
            View.EnableNext = queue.Length > 1;
        }

        private void OnAccept(object sender, EventArgs e) {
            Customer customer = queue[position];
            // Stopping the timer ends the polling, so no further requests for the queue come from
            // ticks once a call is accepted.
            View.StopTimer();
            CustomerServiceAgent.GetCustomerAccountsAsync(customer.CustomerId);
            // The topic is published globally as the desktop's new target. With no subscriber
            // attached, the event is null and nothing is published.
            if (ContextChanged != null) {
                ContextChanged(this, new DataEventArgs<Target>(new Target { ID = customer.CustomerId, FirstName = customer.FirstName, LastName = customer.LastName }));
            }
        }
    }
}
