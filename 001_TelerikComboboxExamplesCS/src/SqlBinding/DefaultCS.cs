namespace Telerik.ComboboxExamplesCS.SqlBinding
{
	using System;
	using System.Data;
	using System.Data.OleDb;
	using Telerik.QuickStart;
	using Telerik.WebControls;
	
	public class DefaultCS : XhtmlPage
	{
		protected Telerik.WebControls.RadComboBox RadComboBox1;
		
		private void BindComboBox()
		{
			OleDbConnection Connection = new OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + Server.MapPath("~/Combobox/Examples/Programming/SqlBinding/combobox.mdb"));
			Connection.Open();
			OleDbDataAdapter oda = new OleDbDataAdapter("SELECT * FROM Links", Connection);
			DataSet ds = new DataSet();			
			oda.Fill(ds);
			Connection.Close();

			// No value field is set and no DataMember is given, so the first table of the set is
			// bound.
			RadComboBox1.DataTextField = "Text";
			RadComboBox1.DataSource = ds;			
			RadComboBox1.DataBind();
		}

		private void Page_Load(object sender, System.EventArgs e)
		{
			if (!this.Page.IsPostBack)
				BindComboBox();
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
