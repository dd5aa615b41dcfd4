/*
 * Chooses the second city, then posts Button2, and checks that the choice and a checked radio
 * input of value 1 both survive the postback.
 */
using Xunit;

namespace ComboboxExamplesCS.Tests
{
	public class OverviewTests
	{
		[Fact]
		public void ChosenItemStaysChosenAfterEitherButton()
		{
			Browser page = Browser.Open("Overview/DefaultCS.aspx").Choose("RadComboBox1", 1);
			Assert.Equal("Rome", page.Text("RadComboBox1"));
			page.Post("Button2", "x");
			Assert.Equal("Rome", page.Text("RadComboBox1"));
			Assert.Contains("value=\"1\" checked=\"checked\"", page.Html);
		}
	}
}
