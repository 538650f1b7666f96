/*
 * Call-queue panel that a presenter drives through its setters and events: Tick relays a timer
 * that runs from construction and fires every 10,000 ms (ten seconds), Accept and Next relay the
 * two button clicks, and setters show the customer's name and enable the buttons, which start
 * disabled.
 */
using System;
using System.Windows.Forms;

using Microsoft.Practices.CompositeUI;
using Microsoft.Practices.CompositeUI.SmartParts;
using Microsoft.Practices.SmartClient.UI;
using Microsoft.Practices.SmartClient.UI.Themes;

namespace Desktop.Themes.TabbedTheme {
    [SmartPart]
    public partial class QueueView : UserControl, IQueueView {

        /// <summary>
        /// CreateIfNotFound makes the container build a QueuePresenter when none is registered
        /// under that name; the setter only hands it this view, so the view keeps no reference
        /// back.
        /// </summary>
        [ComponentDependency("QueuePresenter", CreateIfNotFound = true)]
        public QueuePresenter Presenter { set { value.View = this; } }

        private int queueId;

        public string principalName = "";

        /// <summary>
        /// Handlers attach straight to the timer, and Accept and Next to the buttons, so handlers
        /// receive that control, not this view, as sender.
        /// </summary>
        public event EventHandler Tick
        {
            add { timer.Tick += value; }
            remove { timer.Tick -= value; }
        }

        public event EventHandler Accept
        {
            add { cmdAcceptCall.Click += value; }
            remove { cmdAcceptCall.Click -= value; }
        }

        public event EventHandler Next
        {
            add { cmdGetNextInQueue.Click += value; }
            remove { cmdGetNextInQueue.Click -= value; }
        }

        /// <summary>
        /// This view has no member that re-enables the timer once stopped.
        /// </summary>
        public void StopTimer()
        {
            timer.Enabled = false;
        }

        public bool EnableAcceptCall {
            set { cmdAcceptCall.Enabled = value; }
        }

        public bool EnableNext
        {
            set { cmdGetNextInQueue.Enabled = value; }
        }

        public string PrincipalName {
            set { principalName = value; }
        }

        public string CustomerName {
            set { lblCustomerName.Text = value; }
        }

        public int QueueId
        {
            get { return queueId; }
            set { queueId = value; }
        }

        public QueueView() {
            InitializeComponent();
        }
    }
}
