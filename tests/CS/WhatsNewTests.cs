/*
 * Exercises several combos on one page. A typed prefix loads matching dealers, a calendar inside
 * RadComboBox4 sets that combo's text, and Button1 writes the chosen category, size, dealer and
 * date into Label1.
 */
using Xunit;

namespace ComboboxExamplesCS.Tests
{
	public class WhatsNewTests
	{
		[Fact]
		public void ListsDealersSetsDateAndShowsTexts()
		{
			Browser page = Browser.Open("WhatsNew/DefaultCS.aspx").RequestItems("RadComboBox3", "Al");
			Assert.Equal(new[] { "Alpine Crest Provisions", "Albatross Trading Post", "Alder Creek Grocers", "Almond Grove Foods" }, page.Items("RadComboBox3"));
			page.Post("__EVENTTARGET", "RadComboBox4$i0$Calendar1", "__EVENTARGUMENT", "9831");
			Assert.Equal("2026/12/1", page.Text("RadComboBox4"));
			page.Post("RadComboBox1_Index", "0", "RadComboBox2_Index", "2", "RadComboBox3_Index", "1", "Button1", "x");
			// The & in the category text must appear encoded in the label.
			Assert.Contains(">Tea &amp; Coffee<br/>Large<br/>Albatross Trading Post<br/>2026/12/1<", page.Element("Label1"));
		}
	}
}
