namespace Telerik.ComboboxExamplesCS.Sorting
{
	using System;
	using System.Web;
	using System.Web.UI.WebControls;
	using System.Web.UI.HtmlControls;
	using Telerik.QuickStart;
	using Telerik;
	using Telerik.WebControls;
	
	public class DefaultCS: XhtmlPage
	{
		protected Telerik.WebControls.RadComboBox RadComboBox1;
		protected System.Web.UI.WebControls.RadioButtonList SortOrder;

		private void Page_Load(object sender, System.EventArgs e)
		{
		}

		protected void SortOrderChanged(object sender, System.EventArgs e)
		{
			// Any value other than the two sort orders reloads the items from the content file
			// unsorted, restoring their original order.
			switch (this.SortOrder.SelectedItem.Value)
			{
				case "Ascending":
					this.RadComboBox1.Sort = RadComboBoxSort.Ascending;
					break;

				case "Descending":
					this.RadComboBox1.Sort = RadComboBoxSort.Descending;
					break;

				default:
					// Clearing first keeps the reloaded file from appending duplicates to the
					// items already present.
					this.RadComboBox1.Items.Clear();
					this.RadComboBox1.Sort = RadComboBoxSort.Off;
					this.RadComboBox1.LoadContentFile("~/Combobox/Examples/Functionality/Sorting/combobox.xml");
					break;
			}

			// Sort needed when no databinding is done

			this.RadComboBox1.SortItems(RadComboBox1.Sort);
			// Sorting moves items, so the selection is reset to whatever item now comes first.
			this.RadComboBox1.SelectedIndex = 0;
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
