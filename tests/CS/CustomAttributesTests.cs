/*
 * Button1 with nothing chosen leaves Label1 empty and Image1 without a source. Choosing item 1
 * shows its name and picture path, and the picture file must be served.
 */
using Xunit;

namespace ComboboxExamplesCS.Tests
{
	public class CustomAttributesTests
	{
		[Fact]
		public void Button1ShowsTheChosenItemsPicture()
		{
			Browser page = Browser.Open("CustomAttributes/DefaultCS.aspx").Post("Button1", "x");
			Assert.Equal("<span id=\"Label1\"></span>", page.Element("Label1"));
			Assert.Contains("<img id=\"Image1\" />", page.Html);
			page.Choose("RadComboBox1", 1);
			Assert.Contains("You selected picture: Tree view", page.Element("Label1"));
			Assert.Contains("<img src=\"Img/tree.gif\" id=\"Image1\" />", page.Html);
			Browser.Open("CustomAttributes/Img/tree.gif");
		}
	}
}
