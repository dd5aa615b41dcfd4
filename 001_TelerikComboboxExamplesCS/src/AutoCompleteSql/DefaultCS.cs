/*
 * Fills a RadComboBox on demand with customer company names from an OLE DB database file, keeping
 * only names that start with the typed text. It also shows the chosen text and value when the
 * button is clicked. Each ItemsRequested callback clears the list, runs a parameterized LIKE query
 * and adds one item per row. The checkbox switches first-match marking.
 */
namespace Telerik.ComboboxExamplesCS.AutoCompleteSql
{
	using System;
	using System.ComponentModel;
	using System.Data;
	using System.Web;
	using System.Web.UI.WebControls;
	using System.Web.UI;
	using System.Web.UI.HtmlControls;
	using System.Data.OleDb;
	using Telerik.QuickStart;
	using Telerik.WebControls;

	public class DefaultCS : XhtmlPage
	{
		protected System.Web.UI.WebControls.Button Button1;
		protected System.Web.UI.WebControls.Label Label1;
		protected System.Web.UI.WebControls.CheckBox CheckBox1;
		protected System.Web.UI.WebControls.CheckBox Checkbox2;
		protected Telerik.WebControls.RadComboBox RadComboBox1;
		
		private void RadComboBox1_ItemsRequested(object o, RadComboBoxItemsRequestedEventArgs e)
		{
			// The handler uses the sender, not the field, so it works on whichever combo raised
			// the request.
			RadComboBox combo = (RadComboBox)o;
			combo.Items.Clear();
			string DBPath = Server.MapPath("~/Combobox/Data/NWind.mdb");
			OleDbConnection database = new OleDbConnection(@"Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + DBPath); 
			database.Open();
			string filter = e.Text;
			string selectquery = "SELECT * from Customers WHERE CompanyName LIKE ?";
			OleDbDataAdapter adapter = new OleDbDataAdapter(selectquery, database);
			// The typed text goes in as a parameter value with % appended, so Al matches names
			// beginning with Al. An empty filter becomes % alone and returns every customer.
			adapter.SelectCommand.Parameters.Add(new OleDbParameter("CompanyName", filter + "%"));
			DataTable data = new DataTable();
			adapter.Fill(data);
			// The connection is closed straight after Fill; the rows stay available in the
			// DataTable.
			database.Close();
		
			RadComboBoxItem itm;
			foreach (DataRow row in data.Rows) 
			{ 
				// The display text is lower-cased while Value keeps the original casing, so text
				// and value can differ only in case.
				itm = new RadComboBoxItem(row["CompanyName"].ToString().ToLower());
				itm.Value = row["CompanyName"].ToString();
				combo.Items.Add(itm);	
			} 
		}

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
			this.RadComboBox1.ItemsRequested += new RadComboBoxItemsRequestedEventHandler(this.RadComboBox1_ItemsRequested);
			this.CheckBox1.CheckedChanged += new System.EventHandler(this.CheckBox1_CheckedChanged);
			this.Button1.Click += new System.EventHandler(this.Button1_Click);
			this.Load += new System.EventHandler(this.Page_Load);
		}
		#endregion
				
		private void Button1_Click(object sender, System.EventArgs e)
		{			
			// An empty combo gets a fixed message. Otherwise the text and value are HTML-encoded
			// before they go into the label's markup.
			if(RadComboBox1.Text != string.Empty)
				Label1.Text = "You selected text: <b>" + HttpUtility.HtmlEncode(RadComboBox1.Text) + "</b> and value : <b>" + HttpUtility.HtmlEncode(RadComboBox1.Value) + "</b>";
			else
				Label1.Text = "ComboBox is empty";
		}
	
		private void CheckBox1_CheckedChanged(object sender, System.EventArgs e)
		{
			RadComboBox1.MarkFirstMatch = CheckBox1.Checked;
		}		
	}
}
