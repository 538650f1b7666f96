/*
 * Stands in for a login service by replacing the current thread's principal with a fixed
 * GenericPrincipal whose name is PrincipalName and whose roles come from Roles.
 */
namespace SmartClient.Services.Tests.Mocks
{
	using System.Threading;
	using System.Security.Principal;	

	using Microsoft.Practices.CompositeUI.Services;

	public class MockAuthenticationService : IAuthenticationService
	{
		public const string PrincipalName	= "user";
		public const string IdentityType	= "mock";

		/// <summary>
		/// The first entry matches the role the fixture creates in its setup.
		/// </summary>
		public readonly string [] Roles = new string[] {"role1","role2"};

		#region IAuthenticationService

		public void Authenticate()
		{
			GenericIdentity identity = new GenericIdentity(PrincipalName, IdentityType);

			// Replace the current thread's principal and identity
			Thread.CurrentPrincipal = new GenericPrincipal(identity, Roles);
		}

		#endregion
	}
}
