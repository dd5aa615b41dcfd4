/*
 * Opens the keyboard-support page and checks that both combo boxes, including the one nested
 * inside ComboBox1, have four items and that both buttons render.
 */
using Xunit;

namespace ComboboxExamplesCS.Tests
{
	public class KeyboardSupportTests
	{
		[Fact]
		public void OpensWithCombosItemsAndButtons()
		{
			Browser page = Browser.Open("KeyboardSupport/DefaultCS.aspx");
			Assert.Equal(4, page.Items("RadComboBox1").Length);
			Assert.Equal(4, page.Items("ComboBox1$RadComboBox1").Length);
			Assert.Contains("name=\"Button1\"", page.Html);
			Assert.Contains("name=\"Button2\"", page.Html);
		}
	}
}
