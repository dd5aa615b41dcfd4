namespace Telerik.QuickStart
{
	/// <summary>
	/// The base page of the example pages.
	/// </summary>
	public class XhtmlPage : System.Web.UI.Page
	{
	}
}
