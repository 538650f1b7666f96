/*
 * Creates the providers' tables from Schema.sql in the database the configuration names, once
 * before the tests run.
 */
namespace SmartClient.Services.Tests
{
	using System.Configuration;
	using System.Data.Common;
	using System.IO;

	using Microsoft.VisualStudio.TestTools.UnitTesting;

	[TestClass]
	public class Schema
	{
		[AssemblyInitialize()]
		public static void Create(TestContext context)
		{
			ConnectionStringSettings settings = ConfigurationManager.ConnectionStrings["Services"];
			using (DbConnection connection = DbProviderFactories.GetFactory(settings.ProviderName).CreateConnection())
			using (DbCommand command = connection.CreateCommand())
			{
				connection.ConnectionString = settings.ConnectionString;
				command.CommandText = File.ReadAllText("Schema.sql");
				connection.Open();
				command.ExecuteNonQuery();
			}
		}
	}
}
