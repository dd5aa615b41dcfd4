namespace Telerik.ComboboxExamplesCS.ServerEvents
{
	using System;
	using System.Web;
	using System.Web.UI.WebControls;
	using System.Web.UI.HtmlControls;
	using Telerik.QuickStart;
	using Telerik;
	using Telerik.WebControls;

	public class DefaultCS : XhtmlPage
	{
		protected System.Web.UI.WebControls.Label Label1;
		protected Telerik.WebControls.RadComboBox RadComboBox1;

		private void Page_Load(object sender, System.EventArgs e)
		{
			// Cleared each request so the message only shows right after a selection change.
			Label1.Text = string.Empty;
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
			this.RadComboBox1.SelectedIndexChanged += new RadComboBoxSelectedIndexChangedEventHandler(this.RadComboBox1_SelectedIndexChanged);
			this.Load += new System.EventHandler(this.Page_Load);
		}
		#endregion

		private void RadComboBox1_SelectedIndexChanged(object o, RadComboBoxSelectedIndexChangedEventArgs e)
		{
			// Both texts are HTML-encoded because the label outputs raw markup.
			Label1.Text = string.Format("Currently selected item: '{0}'. Previosly selected item: '{1}'", HttpUtility.HtmlEncode(RadComboBox1.SelectedItem.Text), HttpUtility.HtmlEncode(e.OldText));
			Label1.Text += " Value: " + HttpUtility.HtmlEncode(RadComboBox1.SelectedItem.Value);
		}
	}
}
