/*
 * Walks the cascading continent, country and city combos. The first lists continents under a
 * prompt item, and each later combo is filled by an items request that carries a value from the
 * one before.
 */
using Xunit;

namespace ComboboxExamplesCS.Tests
{
	public class MultipleComboBoxesTests
	{
		[Fact]
		public void ContinentThenCountryRequestItems()
		{
			Browser page = Browser.Open("MultipleComboBoxes/DefaultCS.aspx");
			Assert.Equal(new[] { "- Select a continent -", "Africa", "Asia", "Europe", "North America", "South America" }, page.Items("RadComboBox1"));
			Assert.Contains("data-value=\"4\" title=\"North America\"", page.Html);
			// The rendered script must post an ItemsRequested event, which is how the dependent
			// combos load their items on demand.
			Assert.Contains("__doPostBack(to, \"ItemsRequested:0\")", page.Html);
			// 4 is the value that North America carries, as checked above.
			page.RequestItems("RadComboBox2", "4");
			Assert.Equal(new[] { "Canada", "Mexico", "United States" }, page.Items("RadComboBox2"));
			page.RequestItems("RadComboBox3", "12");
			Assert.Equal(new[] { "New York", "Chicago", "Seattle" }, page.Items("RadComboBox3"));
		}
	}
}
