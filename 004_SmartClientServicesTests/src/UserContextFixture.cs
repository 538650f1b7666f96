/*
 * Tests a context service hosted in a mock root work item, next to a mock authentication service
 * registered under the same work item's services. Before each test, setup uses the ASP.NET
 * Membership, Roles and Profile APIs to create a user, a role and profile values that the role and
 * profile tests later read back. Several tests first replace Thread.CurrentPrincipal, through the
 * mock's Authenticate or by assigning a GenericPrincipal, and only then build a UserContext, so
 * that ordering matters to what they assert.
 */
namespace SmartClient.Services.Tests
{
	using System;
	using System.Threading;
	using System.Security.Principal;
	using System.Web.Security;
	using System.Web.Profile;

	using Microsoft.VisualStudio.TestTools.UnitTesting;
	using Microsoft.Practices.CompositeUI;
	using Microsoft.Practices.CompositeUI.Utility;
	using Microsoft.Practices.CompositeUI.Services;

	using Microsoft.Practices.SmartClient.Services.Context;

	using SmartClient.Services.Tests.Mocks;
	
	[TestClass]
	public class UserContextFixture
	{
		private const string	TestUser				= "testUser";
		private const string	TestPwd					= "testPwd";
		private const string	TestRole				= "role1";
		private const string	TestProfileFirstName	= "FirstName";
		private const string	TestProfileLastName		= "LastName";
		private const string	TestNewUser				= "testNewUser";

		/// <summary>
		/// Static, so the field holds whichever work item the latest TestInitialize created;
		/// cleanup disposes and clears it after each test.
		/// </summary>
		private static MockRootWorkItem workitem;

		/// <summary>
		/// Fixture Set Up
		/// </summary>
		[TestInitialize()]
		public void TestInitialize()
		{
			// Provider errors, such as a user or role name that already exists, surface here as a
			// failed test carrying only the exception message.
			try
			{
				// In order to successfully execute the unit test in vstsdb, the
				// default principal policy is changed.
				AppDomain.CurrentDomain.SetPrincipalPolicy(PrincipalPolicy.UnauthenticatedPrincipal);

				// create the WorkItem for this test
				workitem = new MockRootWorkItem();

				// Add mock services IAuthenticationService and ContextService  (can be overriden with external one)
				workitem.Services.AddNew<MockAuthenticationService, IAuthenticationService>();
				// Both services are registered under their interface types, so the tests look them
				// up by interface rather than by concrete class.
				workitem.Services.AddNew<ContextService, IContextService>();

				// Create new test user
				MembershipUser newUser = Membership.CreateUser(TestUser, TestPwd);

				// Create new test role
				Roles.CreateRole(TestRole);

				// Add test user to role
				Roles.AddUserToRole(TestUser, TestRole);

				// Create profile for new user.
				ProfileBase prof = ProfileBase.Create(TestUser);

				// Add profile settings
				prof[TestProfileFirstName]	= TestProfileFirstName;
				// Each profile property is given its own name as its value, which is why
				// ProfileTest compares against the key constants.
				prof[TestProfileLastName]	= TestProfileLastName;

				// Save profile changes
				prof.Save();
			}		
			catch (Exception e)
			{
				// Assert.Fail throws, so no later step of the setup runs after a failure.
				Assert.Fail(e.Message);
			}	

		}

		/// <summary>
		/// Fixture Tear Down
		/// </summary>
		[TestCleanup()]
		public void TestCleanup()
		{
			// Disposing the work item releases the services added to it during setup.
			workitem.Dispose();
			workitem = null;
			Roles.RemoveUserFromRole(TestUser, TestRole);
			Roles.DeleteRole(TestRole);
			Membership.DeleteUser(TestUser);
		}

		
		/// <summary>
		/// Do we add services correctly
		/// </summary>
		[TestMethod()]
		public void ServicesCreation()
		{
			// Query for the context service
			IContextService context = workitem.Services.Get<IContextService>();
			Assert.IsNotNull(context);

			// service created in WorkItem instantiation
			IAuthenticationService mockAuth = workitem.Services.Get<IAuthenticationService>();
			Assert.IsNotNull(mockAuth);
		}


		/// <summary>
		/// Do we add an authenticated Principal to the Context?
		/// </summary>
		[TestMethod()]
		public void AuthenticatedTest()
		{
			// Query for the context service
			IContextService context = workitem.Services.Get<IContextService>();

			// The Principal Policy has been changed to UnauthenticatedPrincipal
			// Verify the user context principal identity is not authenticated
			Assert.IsNotNull(context.User);
			// Under the UnauthenticatedPrincipal policy, the default thread principal carries an
			// unauthenticated identity, so this holds before Authenticate runs.
			Assert.IsFalse(context.User.Principal.Identity.IsAuthenticated);

			// query for the IAuthenticationService
			IAuthenticationService mockSvc = workitem.Services.Get<IAuthenticationService>();

			// authenticate user using the service
			mockSvc.Authenticate();
		
			// The context service will be updated
			context.User = new UserContext();
			// Authenticate set a GenericPrincipal with a non-empty name on the thread, and such an
			// identity reports IsAuthenticated as true once the new UserContext picks it up.
			Assert.IsTrue(context.User.Principal.Identity.IsAuthenticated);
		}


		/// <summary>
		/// Is the proper user from the Principal added to the Context?
		/// </summary>
		[TestMethod()]
		public void UserTest()
		{
			// query for the IAuthenticationService
			IAuthenticationService mockSvc = workitem.Services.Get<IAuthenticationService>();

			// authenticate user using the service
			mockSvc.Authenticate();
		
			// The context service will be updated using the authenticated user
			workitem.User = new UserContext();
			// The name is the mock's constant, showing that the context took the principal that
			// Authenticate placed on the thread.
			Assert.AreEqual(MockAuthenticationService.PrincipalName, workitem.User.Principal.Identity.Name);
		}
		

		/// <summary>
		/// Is the proper role from the Principal added to the Context?
		/// </summary>
		[TestMethod()]
		public void RoleTest()
		{
			// simulate an authenticated user
			Thread.CurrentPrincipal = new GenericPrincipal(new GenericIdentity(TestUser), new string[]{TestRole});
		
			// create the new context using the current Principal = GenericPrincipal
			workitem.User = new UserContext();

			Assert.IsNotNull(workitem.User.Roles);
			// The principal was built with the single entry TestRole, so exactly one role is
			// expected.
			Assert.AreEqual(1, workitem.User.Roles.Length);
			Assert.AreEqual(TestRole, workitem.User.Roles[0]);
		}


		/// <summary>
		/// Is a valid profile from the Principal added to the Context?
		/// </summary>
		[TestMethod()]
		public void ProfileTest()
		{
			// simulate an authenticated user
			Thread.CurrentPrincipal = new GenericPrincipal(new GenericIdentity(TestUser), new string[]{TestRole});
		
			// create the new context using the current Principal = GenericPrincipal
			workitem.User = new UserContext();

			// check profile
			Assert.IsNotNull(workitem.User.Profile);
			// These values come from the profile saved during setup for TestUser, who is the name
			// on the current GenericPrincipal.
			Assert.AreEqual(TestProfileFirstName,	workitem.User.Profile.GetPropertyValue(TestProfileFirstName));
			Assert.AreEqual(TestProfileLastName,	workitem.User.Profile.GetPropertyValue(TestProfileLastName));
		}
		

		/// <summary>
		/// Does updating the context user notify the subscribers?
		/// </summary>
		[TestMethod()]
		public void UpdateTest()
		{
			// Query for the ContextSevice
			IContextService context = workitem.Services.Get<IContextService>();

			// Event subscription
			context.UserContextChangeEvent += delegate(object sender, DataEventArgs<UserContext> e)
			{
				// The handler reads context.User, so it checks that the new principal is already
				// in place when subscribers are notified.
				Assert.AreEqual(TestNewUser, context.User.Principal.Identity.Name);
			};

			Assert.IsNotNull(context.User);

			// Create new context with new Principal with the same role will trigger event
			UserContext newContext = new UserContext(new GenericPrincipal(
				new GenericIdentity(TestNewUser),
				new string[]{TestRole})
				);

			// Update the context principal
			context.User = newContext;
		}
	}
}
