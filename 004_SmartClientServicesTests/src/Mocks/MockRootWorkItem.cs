/*
 * A root work item for the tests: its User is the user of the context service registered in its
 * services.
 */
namespace SmartClient.Services.Tests.Mocks
{
	using Microsoft.Practices.CompositeUI;

	using Microsoft.Practices.SmartClient.Services.Context;

	public class MockRootWorkItem : WorkItem
	{
		public UserContext User
		{
			get { return Services.Get<IContextService>().User; }
			set { Services.Get<IContextService>().User = value; }
		}
	}
}
