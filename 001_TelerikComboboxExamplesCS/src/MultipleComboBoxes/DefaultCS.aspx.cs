/*
 * Chains three combo boxes for continent, country and city, each filled from its own table in
 * Countries.mdb. Continents load on the first request and whenever RadComboBox1 asks for items.
 * RadComboBox2 and RadComboBox3 load when they request items, using the request's text as the
 * parent's ID. Every loader binds Name as text and ID as value, and copies each item's text into
 * its tooltip.
 */
using System;
using System.Data;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using Telerik.WebControls;
using System.Data.OleDb;

namespace Telerik.ComboboxExamplesCS.MultipleComboBoxes
{
	public class DefaultCS : Telerik.QuickStart.XhtmlPage
	{
		protected Telerik.WebControls.RadComboBox RadComboBox2;
		protected Telerik.WebControls.RadComboBox RadComboBox3;
		protected Telerik.WebControls.RadComboBox RadComboBox1;

		private void Page_Load(object sender, System.EventArgs e)
		{
			if (!(Page.IsPostBack))	LoadContinents();
		}

		
		protected override void OnInit(EventArgs e)
		{
			InitializeComponent();
			base.OnInit(e);
		}
		
		private void InitializeComponent()
		{
			this.RadComboBox1.ItemsRequested += new Telerik.WebControls.RadComboBoxItemsRequestedEventHandler(this.RadComboBox1_ItemsRequested);
			this.RadComboBox2.ItemsRequested += new Telerik.WebControls.RadComboBoxItemsRequestedEventHandler(this.RadComboBox2_ItemsRequested);
			this.RadComboBox3.ItemsRequested += new Telerik.WebControls.RadComboBoxItemsRequestedEventHandler(this.RadComboBox3_ItemsRequested);
			this.Load += new System.EventHandler(this.Page_Load);

		}
		
		
		private void LoadContinents()
		{   
			string sDataSource = Server.MapPath("~/Combobox/Data/Countries.mdb");
			
			OleDbConnection oConn = new OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;"
															+ "Data Source=" + sDataSource);
			oConn.Open();
			
			OleDbDataAdapter oDBC = new OleDbDataAdapter("SELECT * FROM Continents", oConn);
			DataTable dtTable = new DataTable();
			oDBC.Fill(dtTable);
			oConn.Close(); 
			
			RadComboBox1.DataTextField = "Name";
			RadComboBox1.DataValueField = "ID";
			RadComboBox1.DataSource = dtTable;
			RadComboBox1.DataBind();
			// The prompt is inserted after DataBind, so it sits first and has no ID value. It
			// still gets a tooltip from the loop below.
			RadComboBox1.Items.Insert(0, new RadComboBoxItem("- Select a continent -"));
			foreach(RadComboBoxItem item in RadComboBox1.Items)
			item.ToolTip = item.Text;
		}
		private void LoadCountries(string continentID)
		{
			string sDataSource = Server.MapPath("~/Combobox/Data/Countries.mdb");
			
			OleDbConnection oConn = new OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;"
				+ "Data Source=" + sDataSource);
			oConn.Open();

			OleDbDataAdapter oDBC = new OleDbDataAdapter("SELECT * FROM Countries WHERE ContinentID=?", oConn);
			// OleDb binds ? by position, so the name is only a label. The text must be a
			// ContinentID present in the table, or the list comes back empty.
			oDBC.SelectCommand.Parameters.AddWithValue("@ContinentID", continentID);
			DataTable dtTable = new DataTable();
			// The finally block closes the connection even when Fill throws.
			try { oDBC.Fill(dtTable); }
			finally { oConn.Close(); }
						
			RadComboBox2.DataTextField = "Name";
			RadComboBox2.DataValueField = "ID";
			RadComboBox2.DataSource = dtTable;
			RadComboBox2.DataBind();
			foreach(RadComboBoxItem item in RadComboBox2.Items)
				item.ToolTip = item.Text;
		}

		private void LoadCities(string countryID)
		{
			string sDataSource = Server.MapPath("~/Combobox/Data/Countries.mdb");
			
			OleDbConnection oConn = new OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;"
				+ "Data Source=" + sDataSource);
			oConn.Open();

			OleDbDataAdapter oDBC = new OleDbDataAdapter("SELECT * FROM Cities WHERE CountryID=?", oConn);
			oDBC.SelectCommand.Parameters.AddWithValue("@CountryID", countryID);
			DataTable dtTable = new DataTable();
			try { oDBC.Fill(dtTable); }
			finally { oConn.Close(); }
						
			RadComboBox3.DataTextField = "Name";
			RadComboBox3.DataValueField = "ID";
			RadComboBox3.DataSource = dtTable;
			RadComboBox3.DataBind();
			foreach(RadComboBoxItem item in RadComboBox3.Items)
				item.ToolTip = item.Text;
		}
		
		#region Event Handling
		
		// Event handling
		// When the RadComboBox1 requests items
		private void RadComboBox1_ItemsRequested(object o, RadComboBoxItemsRequestedEventArgs e)
		{
			LoadContinents();
		}

		// When the RadComboBox2 requests items
		private void RadComboBox2_ItemsRequested(object o, RadComboBoxItemsRequestedEventArgs e)
		{
			// e.Text is what the client sent with the request, and it is used directly as the
			// continent ID.
			LoadCountries(e.Text);
		}

		// When the RadComboBox3 requests items
		private void RadComboBox3_ItemsRequested(object o, RadComboBoxItemsRequestedEventArgs e)
		{
			// Same pattern: the request text is taken as the country ID for the Cities query.
			LoadCities(e.Text);
		}
		#endregion
    }
}
