/*
 * Fills a combo box with made-up email addresses built from customer contact names. A button click
 * shows the chosen text, and a checkbox turns free typing on or off. Page_Load fills the list only
 * on the first request, so the later postbacks from the button and checkbox only read or change
 * the combo.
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

namespace Telerik.ComboboxExamplesCS.AutoCompleteClientSide	
{
	public class DefaultCS : Telerik.QuickStart.XhtmlPage
	{
		protected System.Web.UI.WebControls.Button Button1;
		protected System.Web.UI.WebControls.CheckBox CheckBox1;
		protected System.Web.UI.WebControls.Label Label1;
		protected Telerik.WebControls.RadComboBox RadComboBox1;

		# region Web Form Designer generated code
		
		private void PopulateCombo()
		{
			String sDataSource = Server.MapPath("~/Combobox/Data/NWind.mdb"); 
			
			OleDbConnection oConn = new OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" + "Data Source=" + sDataSource);
			oConn.Open();                       

			string sSQL = "SELECT * FROM Customers ORDER BY ContactName";  

			OleDbDataAdapter oDB = new OleDbDataAdapter(sSQL, oConn);
			DataTable dtTable = new DataTable();
			oDB.Fill(dtTable);
			oConn.Close();
			
			string[] split;
			string email;
			RadComboBoxItem item; 

			foreach(DataRow dr in dtTable.Rows )
			{
				split = dr["ContactName"].ToString().ToLower().Split(' ');
				email = split[0] + "@company.example";
				item = new RadComboBoxItem(email);
				RadComboBox1.Items.Add(item);
			}
		}

		private void Page_Load(object sender, System.EventArgs e)
		{
			if (!(this.Page.IsPostBack ))
				PopulateCombo();
		}

		
		protected override void OnInit(EventArgs e)
		{
			InitializeComponent();
			base.OnInit(e);
		}
		
		private void InitializeComponent()
		{    
			Button1.Click += new EventHandler(Button1_Click);
			this.CheckBox1.CheckedChanged += new System.EventHandler(this.CheckBox1_CheckedChanged);
			this.Load += new System.EventHandler(this.Page_Load);

		}
		#endregion

		private void Button1_Click(object sender, EventArgs e)
		{
			// The text is HTML-encoded because, with custom text allowed, it can be anything the
			// user typed.
			Label1.Text = "You have selected the following email: " + HttpUtility.HtmlEncode(RadComboBox1.Text);
		}

		private void CheckBox1_CheckedChanged(object sender, System.EventArgs e)
		{
			RadComboBox1.AllowCustomText = CheckBox1.Checked;
		}
    }
}
