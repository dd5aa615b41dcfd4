/*
 * Pages through dictionary words that begin with the typed text, 20 per items request. Ticking
 * CheckBox1 makes partial text select the first matching word.
 */
using Xunit;

namespace ComboboxExamplesCS.Tests
{
	public class AutoCompleteDictionaryTests
	{
		[Fact]
		public void PagesMatchingWordsAndSwitchesFirstMatch()
		{
			Browser page = Browser.Open("AutoCompleteDictionary/DefaultCS.aspx").RequestItems("RadComboBox1", "ca");
			Assert.Equal(20, page.Items("RadComboBox1").Length);
			Assert.Equal("cab", page.Items("RadComboBox1")[0]);
			Assert.Contains("Items <b>1</b>-<b>20</b> out of <b>47</b>", page.Html);
			// Passing 20 as the number of items the client already has keeps those 20 in front, so
			// the list grows to 40 of the 47 matches.
			page.RequestItems("RadComboBox1", "ca", 20);
			Assert.Equal(40, page.Items("RadComboBox1").Length);
			Assert.Contains("Items <b>1</b>-<b>40</b> out of <b>47</b>", page.Html);
			page.Post("CheckBox1", "on");
			Assert.Equal("", page.Text("RadComboBox1"));
			page.Post("RadComboBox1", "cabi");
			Assert.Equal("cabin", page.Text("RadComboBox1"));
			page.RequestItems("RadComboBox1", "zq'");
			Assert.Empty(page.Items("RadComboBox1"));
			Assert.Contains("No matches", page.Html);
		}
	}
}
