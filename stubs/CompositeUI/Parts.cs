/*
 * Stand-in for the composite UI application block: event broker topics, commands, smart parts and
 * the Windows Forms deck workspace, data event args and the authentication service contract.
 */
using System;
using System.Collections.Generic;
using System.Reflection;
using System.Threading;
using System.Windows.Forms;

namespace Microsoft.Practices.CompositeUI.EventBroker
{
    public enum PublicationScope { Global, WorkItem, Descendants }

    /// <summary>
    /// This stub lacks the Background option that the composite UI application block's ThreadOption
    /// also has.
    /// </summary>
    public enum ThreadOption { Publisher, UserInterface }

    [AttributeUsage(AttributeTargets.Event, AllowMultiple = true)]
    public class EventPublicationAttribute : Attribute
    {
        /// <summary>
        /// The scope argument is dropped here, and the attribute has no Scope property, unlike the
        /// application block's attribute, which keeps the publication scope.
        /// </summary>
        public EventPublicationAttribute(string topic, PublicationScope scope)
        {
            Topic = topic;
        }

        public string Topic { get; private set; }
    }

    [AttributeUsage(AttributeTargets.Method, AllowMultiple = true)]
    public class EventSubscriptionAttribute : Attribute
    {
        public EventSubscriptionAttribute(string topic)
        {
            Topic = topic;
        }

        public string Topic { get; private set; }

        public ThreadOption Thread { get; set; }
    }

    /// <summary>
    /// Hands each publication to every subscriber of the topic; a subscriber that asked for the
    /// user interface thread is called through the synchronization context it was built on.
    /// </summary>
    internal class Topic
    {
        private readonly List<KeyValuePair<object, MethodInfo>> subscribers = new List<KeyValuePair<object, MethodInfo>>();
        private readonly List<SynchronizationContext> contexts = new List<SynchronizationContext>();

        public void Subscribe(object target, MethodInfo method, SynchronizationContext context)
        {
            subscribers.Add(new KeyValuePair<object, MethodInfo>(target, method));
            contexts.Add(context);
        }

        public void Fire(object sender, EventArgs e)
        {
            for (int i = 0; i < subscribers.Count; i++)
            {
                KeyValuePair<object, MethodInfo> subscriber = subscribers[i];
                SendOrPostCallback call = delegate { subscriber.Value.Invoke(subscriber.Key, new object[] { sender, e }); };
                if (contexts[i] != null) contexts[i].Send(call, null);
                else call(null);
            }
        }
    }
}

namespace Microsoft.Practices.CompositeUI.Commands
{
    [AttributeUsage(AttributeTargets.Method, AllowMultiple = true)]
    public class CommandHandlerAttribute : Attribute
    {
        public CommandHandlerAttribute(string commandName)
        {
            CommandName = commandName;
        }

        public string CommandName { get; private set; }
    }

    public class Command
    {
        private readonly List<KeyValuePair<object, MethodInfo>> handlers = new List<KeyValuePair<object, MethodInfo>>();

        internal void AddHandler(object target, MethodInfo method)
        {
            handlers.Add(new KeyValuePair<object, MethodInfo>(target, method));
        }

        public void Execute()
        {
            foreach (KeyValuePair<object, MethodInfo> handler in handlers)
            {
                handler.Value.Invoke(handler.Key, new object[] { this, EventArgs.Empty });
            }
        }
    }

    public class CommandCollection
    {
        private readonly Dictionary<string, Command> commands = new Dictionary<string, Command>();

        public Command this[string name]
        {
            get
            {
                Command command;
                if (!commands.TryGetValue(name, out command)) commands[name] = command = new Command();
                return command;
            }
        }
    }
}

namespace Microsoft.Practices.CompositeUI.SmartParts
{
    [AttributeUsage(AttributeTargets.Class)]
    public class SmartPartAttribute : Attribute
    {
    }

    public interface IWorkspace
    {
        object ActiveSmartPart { get; }

        void Show(object smartPart);
    }
}

namespace Microsoft.Practices.CompositeUI.WinForms
{
    using Microsoft.Practices.CompositeUI.SmartParts;

    /// <summary>
    /// Shows one control at a time, filling the workspace, over the ones shown before.
    /// </summary>
    public class DeckWorkspace : Control, IWorkspace
    {
        public object ActiveSmartPart { get; private set; }

        public void Show(object smartPart)
        {
            Control control = (Control)smartPart;
            control.Dock = DockStyle.Fill;
            if (!Controls.Contains(control)) Controls.Add(control);
            control.BringToFront();
            ActiveSmartPart = smartPart;
        }
    }
}

namespace Microsoft.Practices.CompositeUI.Utility
{
    public class DataEventArgs<TData> : EventArgs
    {
        public DataEventArgs(TData data)
        {
            Data = data;
        }

        public TData Data { get; private set; }
    }
}

namespace Microsoft.Practices.CompositeUI.Services
{
    public interface IAuthenticationService
    {
        void Authenticate();
    }
}
