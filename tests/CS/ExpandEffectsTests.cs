/*
 * The effects list offers 17 options. The combo writes data-expand-effect only once ExpandEffect
 * is set, so the first page has none until an effect is posted.
 */
using System.Text.RegularExpressions;
using Xunit;

namespace ComboboxExamplesCS.Tests
{
	public class ExpandEffectsTests
	{
		[Fact]
		public void ChosenEffectIsRendered()
		{
			Browser page = Browser.Open("ExpandEffects/DefaultCS.aspx");
			Assert.Equal(17, Regex.Matches(page.Html, "<option").Count);
			Assert.DoesNotContain("data-expand-effect", page.Html);
			Assert.Contains("data-expand-effect=\"Checkerboard\"", page.Post("ExpandEffects", "Checkerboard").Html);
		}
	}
}
