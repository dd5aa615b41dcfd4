/*
 * After a postback, the combo must hold the five items once each and in order, so items added in
 * code are not duplicated.
 */
using Xunit;

namespace ComboboxExamplesCS.Tests
{
	public class ProgrammaticBindingTests
	{
		[Fact]
		public void ListsTheFiveItemsOnceAfterPostBack()
		{
			Browser page = Browser.Open("ProgrammaticBinding/DefaultCS.aspx").Post();
			Assert.Equal(new[] { "RadEditor", "RadTreeView", "RadSpell", "RadMenu", "RadTabStrip" }, page.Items("RadComboBox1"));
			// The .* gaps make the regex check that each item's ImagePath appears in the same
			// order as the items.
			Assert.Matches("ImagePath=\"e\".*ImagePath=\"t\".*ImagePath=\"s\".*ImagePath=\"m\".*ImagePath=\"tab\"", page.Html);
		}
	}
}
