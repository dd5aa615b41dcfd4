/*
 * Only checks that the overlay page renders its combo with four items.
 */
using Xunit;

namespace ComboboxExamplesCS.Tests
{
	public class OverlayTests
	{
		[Fact]
		public void OpensWithComboAndItems()
		{
			Assert.Equal(4, Browser.Open("Overlay/DefaultCS.aspx").Items("RadComboBox1").Length);
		}
	}
}
