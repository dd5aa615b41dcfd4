/*
 * Selects the second weekday, then switches Language to German. The combo's items should be
 * rebuilt in German and its text cleared, not carried over.
 */
using Xunit;

namespace ComboboxExamplesCS.Tests
{
	public class MultiLanguageTests
	{
		[Fact]
		public void ChoosingALanguageReplacesTheItemsAndClearsTheText()
		{
			Browser page = Browser.Open("MultiLanguage/DefaultCS.aspx").Post("RadComboBox1_Index", "1");
			Assert.Equal("Tuesday", page.Text("RadComboBox1"));
			page.Post("Language", "De");
			Assert.Equal(new[] { "Montag", "Dienstag", "Mittwoch" }, page.Items("RadComboBox1"));
			Assert.Equal("", page.Text("RadComboBox1"));
		}
	}
}
