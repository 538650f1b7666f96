/*
 * The context service keeps who the user is, which targets (customers) are selected and which
 * applications the modules offer, and tells subscribers when the user changes.
 */
using System;
using System.Collections.Generic;
using System.Security.Principal;
using System.Threading;
using System.Web.Profile;
using Microsoft.Practices.CompositeUI;
using Microsoft.Practices.CompositeUI.EventBroker;
using Microsoft.Practices.CompositeUI.Utility;

namespace Microsoft.Practices.SmartClient.Services.Context
{
    /// <summary>
    /// The shell registers a ContextService under this interface in the root work item. Presenters,
    /// the test mock and the tests reach the user, targets and applications through it.
    /// </summary>
    public interface IContextService
    {
        UserContext User { get; set; }

        IList<TargetContext> TargetContexts { get; }

        IList<ApplicationContext> ApplicationContexts { get; }

        event EventHandler<DataEventArgs<UserContext>> UserContextChangeEvent;
    }

    public class ContextService : IContextService
    {
        /// <summary>
        /// The field starts with a context for the thread's current principal, so User is not null
        /// unless null is assigned.
        /// </summary>
        private UserContext user = new UserContext();
        private readonly List<TargetContext> targetContexts = new List<TargetContext>();
        private readonly List<ApplicationContext> applicationContexts = new List<ApplicationContext>();

        public event EventHandler<DataEventArgs<UserContext>> UserContextChangeEvent;

        public UserContext User
        {
            get { return user; }
            // Every assignment raises UserContextChangeEvent with the new value, even when the
            // same object is assigned again.
            set
            {
                user = value;
                if (UserContextChangeEvent != null) UserContextChangeEvent(this, new DataEventArgs<UserContext>(value));
            }
        }

        public IList<TargetContext> TargetContexts
        {
            // The live list is returned, so callers' changes alter the service's state, and a
            // reference held earlier sees later additions.
            get { return targetContexts; }
        }

        /// <summary>
        /// Each target context published for the shell becomes the last registered one.
        /// </summary>
        [EventSubscription("TargetContextChange")]
        public void OnTargetContextChange(object sender, DataEventArgs<TargetContext> e)
        {
            // Targets only accumulate: nothing here removes them or skips duplicates, so the same
            // target published twice is stored twice.
            targetContexts.Add(e.Data);
        }

        public IList<ApplicationContext> ApplicationContexts
        {
            // This is also the live list. NavigationPresenter reads it once, when its view is
            // attached, so applications added afterwards get no element.
            get { return applicationContexts; }
        }
    }

    /// <summary>
    /// A principal with its roles and profile, read from the ASP.NET role and profile providers.
    /// </summary>
    public class UserContext
    {
        /// <summary>
        /// Thread.CurrentPrincipal is captured at construction; a later change of the thread's
        /// principal does not change this context.
        /// </summary>
        public UserContext() : this(Thread.CurrentPrincipal)
        {
        }

        public UserContext(IPrincipal principal)
        {
            Principal = principal;
        }

        public IPrincipal Principal { get; private set; }

        public string[] Roles
        {
            // Roles are asked of the role provider on every read, with nothing cached, so each
            // read reflects current membership.
            get { return System.Web.Security.Roles.GetRolesForUser(Principal.Identity.Name); }
        }

        public ProfileBase Profile
        {
            // Each read creates a new profile object through ProfileBase.Create, so keep the
            // returned instance to work on one profile.
            get { return ProfileBase.Create(Principal.Identity.Name); }
        }
    }

    public class TargetContext
    {
        /// <summary>
        /// Name and data are fixed once built. The shell tests expect the customer's last name as
        /// Name and a Target as ContextData.
        /// </summary>
        public TargetContext(string name, object contextData)
        {
            Name = name;
            ContextData = contextData;
        }

        public string Name { get; private set; }

        public object ContextData { get; private set; }
    }

    /// <summary>
    /// An application a module offers: the navigation shows it by name and icon, and choosing it
    /// runs its command in the module's work item.
    /// </summary>
    public class ApplicationContext
    {
        public string Name { get; set; }

        public string Folder { get; set; }

        public string IconPath { get; set; }

        public string Command { get; set; }

        public WorkItem WorkItem { get; set; }
    }
}

namespace Desktop.Common.Context
{
    public class Target
    {
        public int ID { get; set; }

        public string FirstName { get; set; }

        public string LastName { get; set; }
    }
}

namespace Desktop.Common.Configuration
{
    using System.Configuration;
    using Microsoft.Practices.SmartClient.Services.Context;

    public class ApplicationsSection : ConfigurationSection
    {
        [ConfigurationProperty("applications")]
        public ApplicationElementCollection Applications
        {
            get { return (ApplicationElementCollection)this["applications"]; }
        }
    }

    public class ApplicationElementCollection : ConfigurationElementCollection
    {
        protected override ConfigurationElement CreateNewElement()
        {
            return new ApplicationElement();
        }

        /// <summary>
        /// Name is the collection key, so each application in the section needs a unique name.
        /// </summary>
        protected override object GetElementKey(ConfigurationElement element)
        {
            return ((ApplicationElement)element).Name;
        }
    }

    public class ApplicationElement : ConfigurationElement
    {
        /// <summary>
        /// The name is required, so an entry without one is rejected when the section is read.
        /// </summary>
        [ConfigurationProperty("name", IsRequired = true, IsKey = true)]
        public string Name
        {
            get { return (string)this["name"]; }
        }

        [ConfigurationProperty("folder")]
        public string Folder
        {
            get { return (string)this["folder"]; }
        }

        /// <summary>
        /// Relative to the program's folder.
        /// </summary>
        [ConfigurationProperty("iconPath")]
        public string IconPath
        {
            get { return (string)this["iconPath"]; }
        }

        [ConfigurationProperty("command")]
        public string Command
        {
            get { return (string)this["command"]; }
        }

        /// <summary>
        /// The icon path is joined to the program's base folder, e.g. icons\bank.png under C:\App\
        /// becomes C:\App\icons\bank.png. An absolute iconPath comes back unchanged from
        /// Path.Combine.
        /// </summary>
        public ApplicationContext ToAppContext(WorkItem workItem)
        {
            // The navigation runs Command from this work item's Commands, so pass the work item
            // whose handler is registered for that command.
            return new ApplicationContext
            {
                Name = Name,
                Folder = Folder,
                IconPath = System.IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, IconPath),
                Command = Command,
                WorkItem = workItem
            };
        }
    }
}
