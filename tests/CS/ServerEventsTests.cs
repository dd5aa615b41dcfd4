/*
 * Changing the selected index should make Label1 report the new item, the previous item and the
 * new value. A plain postback afterwards leaves Label1 empty because nothing changed.
 */
using Xunit;

namespace ComboboxExamplesCS.Tests
{
	public class ServerEventsTests
	{
		[Fact]
		public void ChoosingAnotherItemShowsTheChange()
		{
			Browser page = Browser.Open("ServerEvents/DefaultCS.aspx").Post("RadComboBox1_Index", "2");
			Assert.Contains("Currently selected item: 'Athens'. Previosly selected item: 'Oslo' Value: GR", page.Element("Label1"));
			page.Post();
			Assert.Equal("<span id=\"Label1\"></span>", page.Element("Label1"));
		}
	}
}
