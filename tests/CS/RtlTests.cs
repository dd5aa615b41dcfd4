/*
 * Checks that the page renders right-to-left and that its combo holds four items.
 */
using Xunit;

namespace ComboboxExamplesCS.Tests
{
	public class RtlTests
	{
		[Fact]
		public void OpensRightToLeftWithComboAndItems()
		{
			Browser page = Browser.Open("Rtl/DefaultCS.aspx");
			Assert.Contains("dir=\"rtl\"", page.Html);
			Assert.Equal(4, page.Items("RadComboBox1").Length);
		}
	}
}
