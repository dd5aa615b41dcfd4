/*
 * Submitting with the prompt item still chosen should show the red validator message, and choosing
 * the item at index 2 should hide it.
 */
using Xunit;

namespace ComboboxExamplesCS.Tests
{
	public class ValidationTests
	{
		[Fact]
		public void PromptIsRejectedOtherItemIsNot()
		{
			const string shown = "color:Red;\">Please choose a city<";
			Browser page = Browser.Open("Validation/DefaultCS.aspx").Post("Button1", "x");
			Assert.Contains(shown, page.Html);
			page.Choose("RadComboBox1", 2);
			Assert.DoesNotContain(shown, page.Html);
		}
	}
}
