/*
 * Checks that the client-side autocomplete page lists 30 addresses in ordinal order, shows the
 * chosen one in Label1, and keeps typed text only when CheckBox1 is ticked.
 */
using System.Linq;
using Xunit;

namespace ComboboxExamplesCS.Tests
{
	public class AutoCompleteClientSideTests
	{
		[Fact]
		public void ShowsChosenAddressAndKeepsTypedTextOnlyWhenAllowed()
		{
			Browser page = Browser.Open("AutoCompleteClientSide/DefaultCS.aspx");
			string[] items = page.Items("RadComboBox1");
			Assert.Equal(30, items.Length);
			Assert.Equal("amara@company.example", items[0]);
			Assert.Equal(items.OrderBy(i => i, System.StringComparer.Ordinal), items);
			page.Choose("RadComboBox1", 2);
			Assert.Contains("email: astrid@company.example<", page.Element("Label1"));
			// The text names no item, so without CheckBox1 the combo keeps the chosen item's text.
			// With it, the label shows the text HTML-encoded.
			page.Post("RadComboBox1", "a&b <3", "Button1", "x");
			Assert.Equal("astrid@company.example", page.Text("RadComboBox1"));
			page.Post("CheckBox1", "on").Post("RadComboBox1", "a&b <3", "Button1", "x");
			Assert.Contains("email: a&amp;b &lt;3<", page.Element("Label1"));
		}
	}
}
