/*
 * Stand-in for Mono's SQLite profile provider, whose Save updates the activity dates on a second
 * connection while its own transaction still holds the database lock, so it always fails. This
 * one keeps each property's value, as SQLite stores it, in the ProfileData table of the database
 * that the connectionStringName setting names; the members that profiles here never call are not
 * supported.
 */
using System;
using System.Collections.Specialized;
using System.Configuration;
using System.Data.Common;
using System.Web.Profile;

namespace Stubs.Profile
{
    public class SqliteProfileProvider : ProfileProvider
    {
        private ConnectionStringSettings settings;

        public override string ApplicationName { get; set; }

        public override void Initialize(string name, NameValueCollection config)
        {
            settings = ConfigurationManager.ConnectionStrings[config["connectionStringName"]];
            // If applicationName is not configured, ApplicationName stays null here, whereas
            // Mono's provider falls back to the application's virtual path.
            ApplicationName = config["applicationName"];
            base.Initialize(name, config);
        }

        public override SettingsPropertyValueCollection GetPropertyValues(SettingsContext context, SettingsPropertyCollection properties)
        {
            SettingsPropertyValueCollection values = new SettingsPropertyValueCollection();
            foreach (SettingsProperty property in properties)
                values.Add(new SettingsPropertyValue(property));
            using (DbConnection connection = Open())
            using (DbCommand command = Command(connection, "SELECT Name, Value FROM ProfileData WHERE Username = @Username AND ApplicationName = @ApplicationName", context))
            using (DbDataReader reader = command.ExecuteReader())
                while (reader.Read())
                {
                    SettingsPropertyValue value = values[reader.GetString(0)];
                    if (value != null)
                    {
                        value.PropertyValue = reader.GetValue(1);
                        value.IsDirty = false;
                    }
                }
            return values;
        }

        public override void SetPropertyValues(SettingsContext context, SettingsPropertyValueCollection values)
        {
            using (DbConnection connection = Open())
                foreach (SettingsPropertyValue value in values)
                    if (value.IsDirty)
                        using (DbCommand command = Command(connection, "INSERT OR REPLACE INTO ProfileData (Username, ApplicationName, Name, Value) VALUES (@Username, @ApplicationName, @Name, @Value)", context))
                        {
                            Add(command, "@Name", value.Name);
                            Add(command, "@Value", value.PropertyValue);
                            command.ExecuteNonQuery();
                        }
        }

        private DbConnection Open()
        {
            DbConnection connection = DbProviderFactories.GetFactory(settings.ProviderName).CreateConnection();
            connection.ConnectionString = settings.ConnectionString;
            connection.Open();
            return connection;
        }

        private DbCommand Command(DbConnection connection, string sql, SettingsContext context)
        {
            DbCommand command = connection.CreateCommand();
            command.CommandText = sql;
            Add(command, "@Username", context["UserName"]);
            Add(command, "@ApplicationName", ApplicationName);
            return command;
        }

        private static void Add(DbCommand command, string name, object value)
        {
            DbParameter parameter = command.CreateParameter();
            parameter.ParameterName = name;
            parameter.Value = value;
            command.Parameters.Add(parameter);
        }

        /// <summary>
        /// Each of these members throws here, whereas Mono's provider implements deleting, counting
        /// and finding profiles.
        /// </summary>
        public override int DeleteProfiles(ProfileInfoCollection profiles) { throw new NotSupportedException(); }
        public override int DeleteProfiles(string[] usernames) { throw new NotSupportedException(); }
        public override int DeleteInactiveProfiles(ProfileAuthenticationOption authenticationOption, DateTime userInactiveSinceDate) { throw new NotSupportedException(); }
        public override int GetNumberOfInactiveProfiles(ProfileAuthenticationOption authenticationOption, DateTime userInactiveSinceDate) { throw new NotSupportedException(); }
        public override ProfileInfoCollection GetAllProfiles(ProfileAuthenticationOption authenticationOption, int pageIndex, int pageSize, out int totalRecords) { throw new NotSupportedException(); }
        public override ProfileInfoCollection GetAllInactiveProfiles(ProfileAuthenticationOption authenticationOption, DateTime userInactiveSinceDate, int pageIndex, int pageSize, out int totalRecords) { throw new NotSupportedException(); }
        public override ProfileInfoCollection FindProfilesByUserName(ProfileAuthenticationOption authenticationOption, string usernameToMatch, int pageIndex, int pageSize, out int totalRecords) { throw new NotSupportedException(); }
        public override ProfileInfoCollection FindInactiveProfilesByUserName(ProfileAuthenticationOption authenticationOption, string usernameToMatch, DateTime userInactiveSinceDate, int pageIndex, int pageSize, out int totalRecords) { throw new NotSupportedException(); }
    }
}
