/*
 * Fills a combo box with customers: all of them on first load, and on each items request only
 * those whose company name starts with the typed text. Each bound item gets CompanyName as its
 * text. Button1 echoes the selected text into Label1, and Render rewrites the page's HTML so
 * certain align values are lowercase.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.IO;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using Telerik.WebControls;
using System.Data.OleDb;

namespace Telerik.ComboboxExamplesCS.MultiColumnCombo
{
	public class DefaultCS : Telerik.QuickStart.XhtmlPage
	{
		protected System.Web.UI.WebControls.Button Button1;
		protected System.Web.UI.WebControls.Label Label1;
		protected System.Web.UI.WebControls.Label Lable1;
		protected Telerik.WebControls.RadComboBox RadComboBox1;

		# region Web Form Designer generated code

		private void LoadCustomers(string filter)
		{   
            String sDataSource = Server.MapPath("~/Combobox/Data/NWind.mdb"); 
            
			OleDbConnection oConn = new OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;"
				+ "Data Source=" + sDataSource);
			oConn.Open();
            
			string sSQL = "SELECT * from Customers";
            
			// An empty filter skips the WHERE clause and loads every customer.
			if (filter != string.Empty) 
				sSQL += " WHERE CompanyName LIKE ?"; 
			
			
            OleDbDataAdapter oDBC = new OleDbDataAdapter(sSQL, oConn);
			if (filter != string.Empty)
				oDBC.SelectCommand.Parameters.AddWithValue("@CompanyName", filter + "%");
			DataTable dtTable = new DataTable();
			oDBC.Fill(dtTable);
			oConn.Close(); 
			
            RadComboBox1.DataSource = dtTable;
            RadComboBox1.DataBind();
		}
		
		private void Page_Load(object sender, System.EventArgs e)
		{
			// The full list loads only on the first plain request. Callbacks get their items from
			// LoadCustomers through RadComboBox1_ItemsRequested.
			if (!(Page.IsPostBack) && !(RadComboBox1.IsCallBack))
				 LoadCustomers(string.Empty);
		}

		protected override void Render(HtmlTextWriter writer) 
		{
			StringWriter srWriter = new StringWriter(); 
			HtmlTextWriter currWriter = new HtmlTextWriter(srWriter); 
							   
			// The whole page is rendered into a string first, so its markup can be edited before
			// it reaches the real writer. For example, <td align="Right" becomes <td
			// align="right".
			base.Render(currWriter);
			
			string htmlText = srWriter.ToString();
			htmlText = htmlText.Replace("<td align=\"Center\"", "<td align=\"center\"");
			htmlText = htmlText.Replace("<td align=\"Right\"", "<td align=\"right\"");
			htmlText = htmlText.Replace("<td align=\"Left\"", "<td align=\"left\"");
			writer.Write(htmlText); 
		}  
		
		protected override void OnInit(EventArgs e)
		{
			InitializeComponent();
			base.OnInit(e);
		}
		
		private void InitializeComponent()
		{
			this.RadComboBox1.ItemsRequested += new Telerik.WebControls.RadComboBoxItemsRequestedEventHandler(this.RadComboBox1_ItemsRequested);
			this.RadComboBox1.ItemDataBound += new Telerik.WebControls.RadComboBoxItemDataBoundEventHandler(this.RadComboBox1_ItemDataBound);
			this.Button1.Click += new System.EventHandler(this.Button1_Click);
			this.Load += new System.EventHandler(this.Page_Load);

		}
		#endregion
		
		private void RadComboBox1_ItemsRequested(object o, RadComboBoxItemsRequestedEventArgs e)
		{
			LoadCustomers(e.Text);
		}

		private void Button1_Click(object sender, EventArgs e) 
		{
			Label1.Text = "You selected: <b>" + HttpUtility.HtmlEncode(RadComboBox1.Text) + "</b>";
		}

		private void RadComboBox1_ItemDataBound(object o, RadComboBoxItemDataBoundEventArgs e)
		{       
            e.Item.Text = ((System.Data.DataRowView)e.Item.DataItem)["CompanyName"].ToString();
		}
    }
}
