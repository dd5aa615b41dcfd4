/*
 * Checks that each of the four combos on the data-binding page lists One, Two and Three, read from
 * their rendered radio labels.
 */
using System.Text.RegularExpressions;
using Xunit;

namespace ComboboxExamplesCS.Tests
{
	public class DataBindingTests
	{
		[Fact]
		public void EachComboListsOneTwoThree()
		{
			Browser page = Browser.Open("DataBinding/DefaultCS.aspx");
			for (int i = 1; i <= 4; i++)
				Assert.Equal(new[] { "One", "Two", "Three" }, page.Items("RadComboBox" + i));
			// Only RadComboBox3 and RadComboBox4 have values.
			Assert.Equal(2, Regex.Matches(page.Html, "data-value=\"Two\"").Count);
		}
	}
}
