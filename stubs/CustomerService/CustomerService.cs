/*
 * Stand-in for the customer web service and the client proxy generated from it: the queue of
 * waiting customers and their accounts are kept in memory, seeded from Customers.xml beside the
 * assembly, and each call completes on a worker thread, raising its Completed event through the
 * caller's synchronization context as a generated proxy does.
 */
using System;
using System.ComponentModel;
using System.IO;
using System.Linq;
using System.Threading;
using System.Xml.Linq;

namespace Desktop.ServiceAgents.CustomerProxy
{
    public class Customer
    {
        public int QueueId { get; set; }
        public int CustomerId { get; set; }
        public string FirstName { get; set; }
        public string LastName { get; set; }
    }

    public class Account
    {
        public string Number { get; set; }
        public string Type { get; set; }
        public decimal Balance { get; set; }
    }

    public delegate void GetCustomerQueueCompletedEventHandler(object sender, GetCustomerQueueCompletedEventArgs e);

    public delegate void GetCustomerAccountsCompletedEventHandler(object sender, GetCustomerAccountsCompletedEventArgs e);

    public class ResultCompletedEventArgs<T> : AsyncCompletedEventArgs
    {
        private readonly T result;

        /// <summary>
        /// Cancelled is always false and UserState always null here, because this class has no
        /// CancelAsync and no userState overload, both of which a generated proxy provides.
        /// </summary>
        public ResultCompletedEventArgs(T result, Exception error) : base(error, false, null)
        {
            this.result = result;
        }

        public T Result
        {
            get { RaiseExceptionIfNecessary(); return result; }
        }
    }

    public class GetCustomerQueueCompletedEventArgs : ResultCompletedEventArgs<Customer[]>
    {
        public GetCustomerQueueCompletedEventArgs(Customer[] result, Exception error) : base(result, error) { }
    }

    public class GetCustomerAccountsCompletedEventArgs : ResultCompletedEventArgs<Account[]>
    {
        public GetCustomerAccountsCompletedEventArgs(Account[] result, Exception error) : base(result, error) { }
    }

    public class CustomerService
    {
        /// <summary>
        /// The file is read in a static initializer, so a missing or malformed Customers.xml
        /// appears as a TypeInitializationException the first time the class is used, not as an
        /// error on a Completed event.
        /// </summary>
        private static readonly XDocument data = XDocument.Load(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Customers.xml"));

        public event GetCustomerQueueCompletedEventHandler GetCustomerQueueCompleted;

        public event GetCustomerAccountsCompletedEventHandler GetCustomerAccountsCompleted;

        public Customer[] GetCustomerQueue()
        {
            return data.Root.Elements("customer").Select((c, i) => new Customer
            {
                QueueId = i + 1,
                CustomerId = (int)c.Attribute("id"),
                FirstName = (string)c.Attribute("firstName"),
                LastName = (string)c.Attribute("lastName")
            }).ToArray();
        }

        public Account[] GetCustomerAccounts(int customerId)
        {
            return data.Root.Elements("customer").Where(c => (int)c.Attribute("id") == customerId)
                .Elements("account").Select(a => new Account
                {
                    Number = (string)a.Attribute("number"),
                    Type = (string)a.Attribute("type"),
                    Balance = (decimal)a.Attribute("balance")
                }).ToArray();
        }

        public void GetCustomerQueueAsync()
        {
            Call(GetCustomerQueue, (result, error) =>
            {
                if (GetCustomerQueueCompleted != null) GetCustomerQueueCompleted(this, new GetCustomerQueueCompletedEventArgs(result, error));
            });
        }

        public void GetCustomerAccountsAsync(int customerId)
        {
            Call(() => GetCustomerAccounts(customerId), (result, error) =>
            {
                if (GetCustomerAccountsCompleted != null) GetCustomerAccountsCompleted(this, new GetCustomerAccountsCompletedEventArgs(result, error));
            });
        }

        private static void Call<T>(Func<T> call, Action<T, Exception> completed)
        {
            AsyncOperation operation = AsyncOperationManager.CreateOperation(null);
            ThreadPool.QueueUserWorkItem(delegate
            {
                T result = default(T);
                Exception error = null;
                try { result = call(); }
                catch (Exception e) { error = e; }
                operation.PostOperationCompleted(delegate { completed(result, error); }, null);
            });
        }
    }
}
