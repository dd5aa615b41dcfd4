using Xunit;

namespace ComboboxExamplesCS.Tests
{
	public class SqlBindingTests
	{
		[Fact]
		public void ListsEveryLink()
		{
			Assert.Equal(new[] { "Home", "Products", "Support", "Downloads", "Contact" }, Browser.Open("SqlBinding/DefaultCS.aspx").Items("RadComboBox1"));
		}
	}
}
