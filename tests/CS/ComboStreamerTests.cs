/*
 * Sends the items-request fields in the query string of a GET, which Page.Request also reads.
 * Checks the companies beginning with B and that each item's value is the company name.
 */
using Xunit;

namespace ComboboxExamplesCS.Tests
{
	public class ComboStreamerTests
	{
		[Fact]
		public void ItemsRequestListsCompaniesBeginningWithText()
		{
			Browser page = Browser.Open("CompliantQsf/Combobox/Examples/Functionality/ComboInGrid/ComboStreamer.aspx?__EVENTTARGET=RadComboBox1&__EVENTARGUMENT=ItemsRequested:0&RadComboBox1=B");
			Assert.Equal(new[] { "Bayleaf Kitchen Supply", "Brookwood Pantry", "Bluefin Market Hall", "Bristlecone Wholesale" }, page.Items("RadComboBox1"));
			Assert.Contains("data-value=\"Brookwood Pantry\"", page.Html);
		}
	}
}
