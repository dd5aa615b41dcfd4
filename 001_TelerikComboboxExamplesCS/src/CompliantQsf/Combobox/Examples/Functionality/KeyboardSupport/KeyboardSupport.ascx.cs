/*
 * User control with no logic: OnInit attaches the empty Page_Load to Load, calling
 * InitializeComponent before base.OnInit.
 */
namespace CompliantQsf.Combobox.Examples.Functionality.KeyboardSupport
{
	using System;
	using System.Web;
	using System.Web.UI.WebControls;
	using System.Web.UI.HtmlControls;
	using Telerik.WebControls;

	public class ComboBox : System.Web.UI.UserControl
	{
		private void Page_Load(object sender, System.EventArgs e)
		{}

		#region Web Form Designer generated code
		override protected void OnInit(EventArgs e)
		{
			InitializeComponent();
			base.OnInit(e);
		}
		
		private void InitializeComponent()
		{    
			this.Load += new System.EventHandler(this.Page_Load);
		}
		#endregion
	}
}
