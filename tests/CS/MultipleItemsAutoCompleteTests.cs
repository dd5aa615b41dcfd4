/*
 * Turns CheckBox1 on, then posts a semicolon-separated list holding & and <, and expects Label1 to
 * show it HTML-encoded.
 */
using Xunit;

namespace ComboboxExamplesCS.Tests
{
	public class MultipleItemsAutoCompleteTests
	{
		[Fact]
		public void ShowsTypedListEncoded()
		{
			Browser page = Browser.Open("MultipleItemsAutoComplete/DefaultCS.aspx").Post("CheckBox1", "on");
			page.Post("RadComboBox1", "amara@company.example; a&b <3", "Button1", "x");
			Assert.Contains(">List of emails: </br>amara@company.example; a&amp;b &lt;3<", page.Element("Label1"));
		}
	}
}
