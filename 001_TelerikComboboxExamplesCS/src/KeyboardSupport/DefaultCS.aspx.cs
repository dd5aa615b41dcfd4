/*
 * Declares two buttons and a combo box for the page but runs no logic of its own. OnInit only
 * attaches an empty Page_Load handler to the Load event before calling base.OnInit.
 */
using System;
using System.ComponentModel;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using Telerik.WebControls;

namespace Telerik.ComboboxExamplesCS.KeyboardSupport
{
	public class DefaultCS : Telerik.QuickStart.XhtmlPage
	{
		protected System.Web.UI.WebControls.Button Button1;
		protected System.Web.UI.WebControls.Button Button2;
		protected Telerik.WebControls.RadComboBox RadComboBox1;

		# region Web Form Designer generated code
		
		private void Page_Load(object sender, System.EventArgs e)
		{}

		
		protected override void OnInit(EventArgs e)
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
