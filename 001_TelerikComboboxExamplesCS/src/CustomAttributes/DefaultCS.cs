namespace Telerik.ComboboxExamplesCS.CustomAttributes
{
	using System;
	using System.ComponentModel;
	using System.Web;
	using System.Web.UI.WebControls;
	using System.Web.UI;
	using System.Web.UI.HtmlControls;
	using Telerik.QuickStart;
	using Telerik.WebControls;

	public class DefaultCS : XhtmlPage
	{
		protected Telerik.WebControls.RadComboBox RadComboBox1;
		protected System.Web.UI.HtmlControls.HtmlImage Image1;
		protected System.Web.UI.WebControls.Button Button1;
		protected System.Web.UI.WebControls.Label Label1;
		
		private void Page_Load(object sender, System.EventArgs e)
		{
		}

		#region Web Form Designer generated code
		override protected void OnInit(EventArgs e)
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
			this.Button1.Click += new System.EventHandler(this.Button1_Click);
		}
		#endregion

		protected void Button1_Click(object sender, System.EventArgs e)
		{
			// Does nothing when no item is selected, since SelectedItem would be null.
			if(RadComboBox1.SelectedIndex != -1)
			{
				Label1.Text = "You selected picture: " + RadComboBox1.SelectedItem.Text;			
				// ImagePath is a custom item attribute; the value is used as a file name under
				// Img/.
				Image1.Src = "Img/" + RadComboBox1.SelectedItem.Attributes["ImagePath"];
			}
		}
	}	
}
