/*
 * Checks that the combo lists exactly these four colors, in this order.
 */
using Xunit;

namespace ComboboxExamplesCS.Tests
{
	public class XmlStringBindingTests
	{
		[Fact]
		public void ListsTheFilesItems()
		{
			Assert.Equal(new[] { "Red", "Green", "Blue", "Yellow" }, Browser.Open("XmlStringBinding/DefaultCS.aspx").Items("RadComboBox1"));
		}
	}
}
