/*
 * Builds a RadComboBox's items in code on the first request, giving each item a display text and
 * an ImagePath custom attribute. Postbacks skip this step.
 */
namespace Telerik.ComboboxExamplesCS.ProgrammaticBinding
{
	using System;
	using System.ComponentModel;
	using System.Web;
	using System.Web.UI;
	using System.Web.UI.WebControls;
	using System.Web.UI.HtmlControls;
	using Telerik.QuickStart;
	using Telerik.WebControls;
	
	public class DefaultCS : XhtmlPage
	{
		protected Telerik.WebControls.RadComboBox RadComboBox1;

		private void LoadItems()
		{
			// Each item goes through the same three steps: it is created with its text, the
			// ImagePath attribute is added, and then it is appended. The items therefore appear in
			// the list in this order.
			RadComboBoxItem radedit = new RadComboBoxItem("RadEditor");
			radedit.Attributes.Add("ImagePath", "e");
			RadComboBox1.Items.Add(radedit);
			
			RadComboBoxItem radtree = new RadComboBoxItem("RadTreeView");
			radtree.Attributes.Add("ImagePath", "t");
			RadComboBox1.Items.Add(radtree);
			
			RadComboBoxItem radsp = new RadComboBoxItem("RadSpell");
			radsp.Attributes.Add("ImagePath", "s");
			RadComboBox1.Items.Add(radsp);
			
			RadComboBoxItem radmenu = new RadComboBoxItem("RadMenu");
			radmenu.Attributes.Add("ImagePath", "m");
			RadComboBox1.Items.Add(radmenu);
			
			RadComboBoxItem radtabstrip = new RadComboBoxItem("RadTabStrip");
			radtabstrip.Attributes.Add("ImagePath", "tab");
			RadComboBox1.Items.Add(radtabstrip);
		}
				
		private void Page_Load(object sender, System.EventArgs e)
		{
			// This is limited to the first request, so the list is built once rather than on every
			// postback.
			if (!this.Page.IsPostBack)
				LoadItems();
		}

		#region Web Form Designer generated code
		override protected void OnInit(System.EventArgs e)
		{
			//
			// CODEGEN: This call is required by the ASP.NET Web Form Designer.
			//
			InitializeComponent();
			base.OnInit(e);
		}
		
		/// <summary>
		///		Required method for Designer support - do not modify
		///		the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			this.Load += new System.EventHandler(this.Page_Load);
		}
		#endregion
	}	
}
