/*
 * Stand-in for the composite UI application block: a work item holds services and items, builds
 * what is added to it (dependency injection, event broker, command handlers) and shares one event
 * broker and one command collection with its whole tree.
 */
using System;
using System.Collections.Generic;
using System.Reflection;
using System.Threading;
using System.Windows.Forms;
using Microsoft.Practices.CompositeUI.Commands;
using Microsoft.Practices.CompositeUI.EventBroker;
using Microsoft.Practices.CompositeUI.SmartParts;

namespace Microsoft.Practices.CompositeUI
{
    public class WorkItem : IDisposable
    {
        private readonly Dictionary<string, Topic> topics = new Dictionary<string, Topic>();

        public WorkItem()
        {
            Services = new ServiceCollection(this);
            Items = new ItemCollection(this);
        }

        public WorkItem Parent { get; private set; }

        public WorkItem RootWorkItem
        {
            get { return Parent == null ? this : Parent.RootWorkItem; }
        }

        public ServiceCollection Services { get; private set; }

        public ItemCollection Items { get; private set; }

        private readonly CommandCollection commands = new CommandCollection();

        public CommandCollection Commands
        {
            get { return RootWorkItem.commands; }
        }

        internal Topic GetTopic(string name)
        {
            if (Parent != null) return RootWorkItem.GetTopic(name);
            Topic topic;
            if (!topics.TryGetValue(name, out topic)) topics[name] = topic = new Topic();
            return topic;
        }

        internal void BuildUp(object item)
        {
            WorkItem child = item as WorkItem;
            if (child != null && child != this) child.Parent = this;
            foreach (PropertyInfo property in item.GetType().GetProperties())
            {
                if (property.IsDefined(typeof(ServiceDependencyAttribute), true))
                {
                    // A service registered nowhere up the parent chain sets the property to null
                    // here, whereas the block's ServiceDependency is required by default and
                    // throws when the service is missing.
                    property.SetValue(item, Services.Get(property.PropertyType), null);
                }
                ComponentDependencyAttribute component = (ComponentDependencyAttribute)Attribute.GetCustomAttribute(property, typeof(ComponentDependencyAttribute));
                if (component != null)
                {
                    object value = Items.Get(component.Id);
                    // If CreateIfNotFound is not set, a missing item leaves the property null
                    // here, whereas the block's ComponentDependency is required by default and
                    // throws when nothing is found.
                    if (value == null && component.CreateIfNotFound) value = Items.AddNew(property.PropertyType, component.Id);
                    property.SetValue(item, value, null);
                }
            }
            foreach (EventInfo publication in item.GetType().GetEvents())
            {
                foreach (EventPublicationAttribute attribute in publication.GetCustomAttributes(typeof(EventPublicationAttribute), true))
                {
                    Topic topic = GetTopic(attribute.Topic);
                    publication.AddEventHandler(item, Delegate.CreateDelegate(publication.EventHandlerType, topic, typeof(Topic).GetMethod("Fire")));
                }
            }
            foreach (MethodInfo method in item.GetType().GetMethods())
            {
                foreach (EventSubscriptionAttribute attribute in method.GetCustomAttributes(typeof(EventSubscriptionAttribute), true))
                {
                    GetTopic(attribute.Topic).Subscribe(item, method, attribute.Thread == ThreadOption.UserInterface ? SynchronizationContext.Current : null);
                }
                foreach (CommandHandlerAttribute attribute in method.GetCustomAttributes(typeof(CommandHandlerAttribute), true))
                {
                    Commands[attribute.CommandName].AddHandler(item, method);
                }
            }
            Control control = item as Control;
            if (control != null) AddChildSmartParts(control);
        }

        private void AddChildSmartParts(Control parent)
        {
            foreach (Control control in parent.Controls)
            {
                if (control.GetType().IsDefined(typeof(SmartPartAttribute), true)) Items.Add(control);
                else AddChildSmartParts(control);
            }
        }

        public void Dispose()
        {
            foreach (object item in Items.All)
            {
                IDisposable disposable = item as IDisposable;
                if (disposable != null) disposable.Dispose();
            }
        }
    }

    public class ServiceCollection
    {
        private readonly WorkItem workItem;
        private readonly Dictionary<Type, object> services = new Dictionary<Type, object>();

        internal ServiceCollection(WorkItem workItem)
        {
            this.workItem = workItem;
        }

        public TService AddNew<TService>()
        {
            return AddNew<TService, TService>();
        }

        public TService AddNew<TService, TRegisterAs>() where TService : TRegisterAs
        {
            TService service = Activator.CreateInstance<TService>();
            Add<TRegisterAs>(service);
            workItem.BuildUp(service);
            return service;
        }

        public void Add<TService>(TService service)
        {
            // Registering the same type twice silently replaces the earlier service here, whereas
            // the block's ServiceCollection throws an ArgumentException.
            services[typeof(TService)] = service;
        }

        public TService Get<TService>()
        {
            return (TService)Get(typeof(TService));
        }

        /// <summary>
        /// Looks in this work item, then the work item itself, then its parents.
        /// </summary>
        public object Get(Type serviceType)
        {
            object service;
            if (services.TryGetValue(serviceType, out service)) return service;
            if (serviceType.IsInstanceOfType(workItem)) return workItem;
            return workItem.Parent == null ? null : workItem.Parent.Services.Get(serviceType);
        }
    }

    public class ItemCollection
    {
        private readonly WorkItem workItem;
        private readonly Dictionary<string, object> items = new Dictionary<string, object>();

        internal ItemCollection(WorkItem workItem)
        {
            this.workItem = workItem;
        }

        internal IEnumerable<object> All
        {
            get { return new List<object>(items.Values); }
        }

        public TItem AddNew<TItem>(string id = null)
        {
            return (TItem)AddNew(typeof(TItem), id);
        }

        public object AddNew(Type type, string id = null)
        {
            return Add(Activator.CreateInstance(type), id);
        }

        public object Add(object item, string id = null)
        {
            // Reusing an id overwrites the earlier item here, whereas the block throws an
            // ArgumentException for a duplicate id.
            items[id ?? Guid.NewGuid().ToString()] = item;
            workItem.BuildUp(item);
            return item;
        }

        public object Get(string id)
        {
            object item;
            items.TryGetValue(id, out item);
            return item;
        }
    }

    [AttributeUsage(AttributeTargets.Property)]
    public class ServiceDependencyAttribute : Attribute
    {
    }

    [AttributeUsage(AttributeTargets.Property)]
    public class ComponentDependencyAttribute : Attribute
    {
        public ComponentDependencyAttribute(string id)
        {
            Id = id;
        }

        public string Id { get; private set; }

        public bool CreateIfNotFound { get; set; }
    }

    /// <summary>
    /// A module's entry point: the shell creates it and calls Load.
    /// </summary>
    public abstract class ModuleInit
    {
        public virtual void Load()
        {
        }
    }
}
