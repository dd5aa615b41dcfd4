/*
 * Shows the Customers table in a paged, editable grid and saves edits made through two combo boxes
 * in the edit row. GetCachedCustomers loads the table from the database once and keeps it in the
 * application Cache, so every request and both load methods share one DataTable instance. The
 * edit, cancel, update and page events each set EditItemIndex and then rebind the grid from that
 * shared table.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using Telerik.WebControls;
using System.Data.OleDb;

namespace Telerik.ComboboxExamplesCS.ComboInGrid
{
	public class DefaultCS : Telerik.QuickStart.XhtmlPage
	{
		protected System.Web.UI.WebControls.DataGrid DataGrid1;
		protected Telerik.WebControls.RadComboBox RadComboBox1;
		protected Telerik.WebControls.RadComboBox RadComboBox2;

		# region Web Form Designer generated code
		
		/// <summary>
		/// Returns the cached table. On a cache miss it reads all customers, stores the new table
		/// under "Customers" and returns it.
		/// </summary>
		private DataTable GetCachedCustomers()
		{   
            DataTable dt = (DataTable)Cache["Customers"];
			
            if (dt == null)
			{
				dt = new DataTable();
				String sDataSource = Server.MapPath("~/Combobox/Data/NWind.mdb"); 
				OleDbConnection oConn = new OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" + "Data Source=" + sDataSource);
				oConn.Open(); 
				OleDbDataAdapter da = new OleDbDataAdapter("SELECT * From Customers", oConn); 
				da.Fill(dt);
				oConn.Close();   
				Cache["Customers"] = dt;  
			}
			
            return dt;
        }   
		
		private void BindGrid()
		{
			DataGrid1.DataSource = GetCachedCustomers();
			// The shared table is locked while it is read, as an update in another request
			// locks it while it writes.
			lock (DataGrid1.DataSource) DataGrid1.DataBind();
		}

        private void Page_Load(object sender, System.EventArgs e)
        {
            if (!(this.Page.IsPostBack)) BindGrid();
        }

		
		protected override void OnInit(EventArgs e)
		{
			InitializeComponent();
			base.OnInit(e);
		}
		
		private void InitializeComponent()
		{
			this.DataGrid1.PageIndexChanged += new System.Web.UI.WebControls.DataGridPageChangedEventHandler(this.DataGrid1_PageIndexChanged);
				this.DataGrid1.CancelCommand += new System.Web.UI.WebControls.DataGridCommandEventHandler(this.DataGrid1_CancelCommand);
				this.DataGrid1.EditCommand += new System.Web.UI.WebControls.DataGridCommandEventHandler(this.DataGrid1_EditCommand);
				this.DataGrid1.UpdateCommand += new System.Web.UI.WebControls.DataGridCommandEventHandler(this.DataGrid1_UpdateCommand);
				this.Load += new System.EventHandler(this.Page_Load);
		}
		
		#endregion

		public DataTable LoadCompanyNames()
		{
			return GetCachedCustomers();
		}
		
		public DataTable LoadContactNames()
		{
			return GetCachedCustomers();
		}
		
		/// <summary>
		/// Changes only the shared in-memory table, not the database file. The row is found by
		/// CustomerID, and both names are set under a lock on the table.
		/// </summary>
		public void UpdateDataBaseEntry(string id, string companyName, string contactName) 
		{
			DataTable dtTable = GetCachedCustomers(); 
			lock (dtTable)
			{
				DataRow[] rowToModify = dtTable.Select( String.Format("CustomerID='{0}'", id)) ;
				rowToModify[0]["CompanyName"] = companyName; 
				rowToModify[0]["ContactName"] = contactName; 
			}
			Cache["Customers"] = dtTable; 
			
			BindGrid();
		}
		
		private void DataGrid1_EditCommand(object source, System.Web.UI.WebControls.DataGridCommandEventArgs e)
		{
			// Rebinding after setting the index makes the grid render that row with its edit
			// template.
			DataGrid1.EditItemIndex = e.Item.ItemIndex; 
			BindGrid();
		}
		
		private void DataGrid1_CancelCommand(object source, System.Web.UI.WebControls.DataGridCommandEventArgs e)
		{
			DataGrid1.EditItemIndex = -1;
			BindGrid();
		}
		
		private void DataGrid1_UpdateCommand(object source, System.Web.UI.WebControls.DataGridCommandEventArgs e)
		{           
			RadComboBox comboCompanyName = (RadComboBox)e.Item.FindControl("RadComboBox1");
			RadComboBox comboContactName = (RadComboBox)e.Item.FindControl("RadComboBox2");
			// Cell 0 holds the customer ID. The combo boxes are found inside the edited row
			// through FindControl, not through the page fields.
			UpdateDataBaseEntry(e.Item.Cells[0].Text, comboCompanyName.Text, comboContactName.Text);
			
			// UpdateDataBaseEntry has already rebound once; this reset and the second bind take
			// the grid out of edit mode.
			DataGrid1.EditItemIndex = -1; 
			BindGrid();  
		}
		
		private void DataGrid1_PageIndexChanged(object source, System.Web.UI.WebControls.DataGridPageChangedEventArgs e)
		{              
			// Edit mode is dropped on a page change, so the row index no longer points at a row on
			// the new page.
			DataGrid1.EditItemIndex = -1;
			DataGrid1.CurrentPageIndex = e.NewPageIndex;
			BindGrid();
		}
    }
}
