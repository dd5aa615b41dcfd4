/*
 * Answers a RadComboBox's on-demand item requests with customer company names from an Access
 * database, read through OLE DB. OnInit wires the handlers, and each ItemsRequested event refills
 * the combo with names starting with the typed text.
 */
using System;
using System.Web;
using System.Web.SessionState;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using Telerik.WebControls;
using System.Data;
using System.Data.OleDb;

namespace CompliantQsf.Combobox.Examples.Functionality.ComboInGrid
{
	public class ComboStreamer : System.Web.UI.Page
	{	
		protected Telerik.WebControls.RadComboBox RadComboBox1;
		
		private void Page_Load(object sender, System.EventArgs e)
		{
		}

		protected override void OnInit(EventArgs e)
		{
			InitializeComponent();
			base.OnInit(e);
		}
		
		private void InitializeComponent()
		{
            this.RadComboBox1.ItemsRequested += new Telerik.WebControls.RadComboBoxItemsRequestedEventHandler(this.RadComboBox1_ItemsRequested);
            this.Load += new System.EventHandler(this.Page_Load);
		}

		private void RadComboBox1_ItemsRequested(object o, Telerik.WebControls.RadComboBoxItemsRequestedEventArgs e)
		{
			// Cleared first so each request shows only matches for the current text.
			RadComboBox1.Items.Clear();
			
			string databasePath = Server.MapPath("~/Combobox/Data/NWind.mdb"); 
			OleDbConnection connection = new OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + databasePath); 
			connection.Open();
			string text = e.Text;
			string sql = "SELECT * from Customers WHERE CompanyName LIKE ?";
			OleDbDataAdapter adaptor = new OleDbDataAdapter(sql, connection);
			// The trailing % makes this a prefix match, so "Al" finds every name starting with
			// "Al", and empty text matches all rows.
			adaptor.SelectCommand.Parameters.AddWithValue("@CompanyName", text + "%");
			DataTable dataTable = new DataTable();
			adaptor.Fill(dataTable);
			// Fill has already buffered every row, so the connection can close before items are
			// built.
			connection.Close();
			RadComboBoxItem item;
			foreach (DataRow row in dataTable.Rows)
			{
				item = new RadComboBoxItem(row["CompanyName"].ToString());
				item.Value = row["CompanyName"].ToString();
				RadComboBox1.Items.Add(item);
			}
		}
	}
}
