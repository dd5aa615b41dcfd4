/*
 * An items request for "cab" should list the five words that begin with it, with a paging message
 * covering all five.
 */
using Xunit;

namespace ComboboxExamplesCS.Tests
{
	public class ClientEventsTests
	{
		[Fact]
		public void ItemsRequestListsMatchingWords()
		{
			Browser page = Browser.Open("ClientEvents/DefaultCS.aspx").RequestItems("RadComboBox1", "cab");
			Assert.Equal(new[] { "cab", "cabbage", "cabin", "cabinet", "cable" }, page.Items("RadComboBox1"));
			Assert.Contains("Items <b>1</b>-<b>5</b> out of <b>5</b>", page.Html);
		}
	}
}
