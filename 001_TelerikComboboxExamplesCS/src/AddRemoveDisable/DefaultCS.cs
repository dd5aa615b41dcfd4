/*
 * Fills a RadComboBox from an XML content file on the first request, then lets four link buttons
 * change its items on later postbacks. One button clears the text and disables the selected item,
 * and another removes the selected item. A third puts the text box's text in as a new first item
 * and selects it, and the fourth enables every item again.
 */
namespace Telerik.ComboboxExamplesCS.AddRemoveDisable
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
		protected LinkButton LinkButton1;
		protected LinkButton LinkButton2;
		protected LinkButton Linkbutton3;
		protected TextBox TextBox1;
		protected LinkButton Linkbutton4;
		protected System.Web.UI.WebControls.DataGrid DataGrid1;
		protected System.Web.UI.WebControls.RequiredFieldValidator RequiredFieldValidator1;
		protected RadComboBoxItem radComboBoxItem1;
		protected RadComboBoxItem radComboBoxItem2;
		protected System.Web.UI.WebControls.DropDownList DropDownList1;
		protected Telerik.WebControls.RadComboBox RadComboBox1;

		private void Page_Load(object sender, System.EventArgs e)
		{
			// Loading only when the request is not a postback means the content file is read once,
			// not again on every button click.
			if (!this.Page.IsPostBack)
				RadComboBox1.LoadContentFile("combobox.xml");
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
			this.LinkButton1.Click += new System.EventHandler(this.LinkButton1_Click);
			this.Linkbutton4.Click += new System.EventHandler(this.Linkbutton4_Click);
			this.LinkButton2.Click += new System.EventHandler(this.LinkButton2_Click);
			this.Linkbutton3.Click += new System.EventHandler(this.Linkbutton3_Click);
			this.Load += new System.EventHandler(this.Page_Load);
		}
		#endregion
		
		private void LinkButton1_Click(object sender, System.EventArgs e)
		{
			// The text is cleared first; when nothing is selected, clearing the text is all this
			// handler does.
			RadComboBox1.Text = string.Empty;
			if (RadComboBox1.SelectedItem != null)
				RadComboBox1.SelectedItem.Enabled = false;
		}

		private void LinkButton2_Click(object sender, System.EventArgs e)
		{
			// With no selected item, nothing is removed.
			if (RadComboBox1.SelectedItem != null)
				RadComboBox1.SelectedItem.Remove();
		}

		private void Linkbutton3_Click(object sender, System.EventArgs e)
		{
			// Inserting at index 0 puts the new item first, so setting SelectedIndex to 0 on the
			// next line selects exactly that item.
			RadComboBox1.Items.Insert(0, new RadComboBoxItem(TextBox1.Text));
			RadComboBox1.SelectedIndex = 0;
		}
		
		private void Linkbutton4_Click(object sender, System.EventArgs e)
		{
			// Every item is enabled again, including any that LinkButton1_Click disabled on
			// earlier postbacks.
			foreach (RadComboBoxItem item in RadComboBox1.Items) {
				item.Enabled = true;
			}
		}
	}	
}
