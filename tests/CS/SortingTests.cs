/*
 * Posts each SortOrder in turn. Ascending and descending reorder the five cities and select the
 * first item, while None returns them to the order they are read in.
 */
using Xunit;

namespace ComboboxExamplesCS.Tests
{
	public class SortingTests
	{
		[Fact]
		public void SortsBothWaysAndRestoresTheFilesOrder()
		{
			Browser page = Browser.Open("Sorting/DefaultCS.aspx").Post("SortOrder", "Ascending");
			Assert.Equal(new[] { "Berlin", "Cairo", "Lima", "Nairobi", "Tokyo" }, page.Items("RadComboBox1"));
			Assert.Equal("Berlin", page.Text("RadComboBox1"));
			page.Post("SortOrder", "Descending");
			Assert.Equal(new[] { "Tokyo", "Nairobi", "Lima", "Cairo", "Berlin" }, page.Items("RadComboBox1"));
			Assert.Equal("Tokyo", page.Text("RadComboBox1"));
			// None must undo the previous sort rather than keep the descending order.
			page.Post("SortOrder", "None");
			Assert.Equal(new[] { "Lima", "Cairo", "Tokyo", "Berlin", "Nairobi" }, page.Items("RadComboBox1"));
		}
	}
}
