/*
 * Checks the skin picker. Thumbnails list every skin, Default starts checked and applied, and
 * posting another skin swaps both the combo's CSS class and its stylesheet.
 */
using System.Linq;
using System.Text.RegularExpressions;
using Xunit;

namespace ComboboxExamplesCS.Tests
{
	public class SkinningTests
	{
		[Fact]
		public void ListsSkinsAndAppliesTheChosenOne()
		{
			Browser page = Browser.Open("Skinning/DefaultCS.aspx");
			Assert.Equal(new[] { "Default", "Mint", "Outlook" },
				Regex.Matches(page.Html, "<img src='thumbnails/(\\w+).gif'").Select(m => m.Groups[1].Value).OrderBy(s => s));
			Assert.Contains("value=\"Default\" checked", page.Html);
			Assert.Contains("class=\"RadComboBox ComboBox_Default\"", page.Html);
			page.Post("RadioButtonList1", "Outlook");
			Assert.Contains("class=\"RadComboBox ComboBox_Outlook\"", page.Html);
			Assert.Contains("Skins/Outlook/styles.css", page.Html);
		}
	}
}
