/*
 * Shows four ways to bind a RadComboBox: to a string array, an ArrayList, a DataTable and a table
 * inside a DataSet. Each helper sets any field names and the DataSource and then calls DataBind.
 * Page_Load binds each combo to one of these sources, only on the first request.
 */
namespace Telerik.ComboboxExamplesCS.DataBinding
{
	using System;
	using System.ComponentModel;
	using System.Data;
	using System.Web.UI.WebControls;
	using Telerik.QuickStart;
	using Telerik.WebControls;
	using System.Collections;
	
	public class DefaultCS : XhtmlPage
	{	
		
		protected Telerik.WebControls.RadComboBox RadComboBox1;
		protected Telerik.WebControls.RadComboBox RadComboBox2;
		protected Telerik.WebControls.RadComboBox RadComboBox3;
		protected Telerik.WebControls.RadComboBox RadComboBox4;

		/// <summary>
		/// No DataTextField is set, because the source holds plain strings rather than rows with
		/// columns.
		/// </summary>
		private void BindToArrayList(RadComboBox combo)
		{
			ArrayList source = new ArrayList();
			source.Add("One");
			source.Add("Two");
			source.Add("Three");
			combo.DataSource = source;
			combo.DataBind();
		}

		private void BindToArray(RadComboBox combo)
		{
			string[] source = new string[] {"One", "Two", "Three"};		
			combo.DataSource = source;
			combo.DataBind();
		}

		private void BindToDataTable(RadComboBox combo)
		{		
			DataTable source = new DataTable();
			source.Columns.Add("One");
			source.Columns.Add("Two");
			source.Columns.Add("Three");

			source.Rows.Add(new object[] { "One", "One", "One" });
			source.Rows.Add(new object[] { "Two", "Two", "Two" });
			source.Rows.Add(new object[] { "Three", "Three", "Three" });

			// The text comes from column One and the value from column Two; column Three is filled
			// but not bound.
			combo.DataTextField = "One";
			combo.DataValueField = "Two";
			
			combo.DataSource = source;
			combo.DataBind();
		}

		private void BindToDataSet(RadComboBox combo)
		{
			DataSet ds = new DataSet();
			DataTable source = new DataTable("Items");
			ds.Tables.Add(source);

			source.Columns.Add("One");
			source.Columns.Add("Two");
			source.Columns.Add("Three");

			source.Rows.Add(new object[] { "One", "One", "One" });
			source.Rows.Add(new object[] { "Two", "Two", "Two" });
			source.Rows.Add(new object[] { "Three", "Three", "Three" });

			// The text and the value both come from column One.
			combo.DataTextField = "One";
			combo.DataValueField = "One";

			// DataMember picks the table inside the DataSet by the name given to the DataTable
			// above.
			combo.DataMember = "Items";
			combo.DataSource = ds;
			combo.DataBind();
		}
				
		private void Page_Load(object sender, System.EventArgs e)
		{
			// Binding happens once, on the first request. In each helper the field and member
			// settings come before DataBind, so they are in place when binding runs.
			if (!this.Page.IsPostBack)
			{
				BindToArray(RadComboBox1);
				BindToArrayList(RadComboBox2);
				BindToDataTable(RadComboBox3);
				BindToDataSet(RadComboBox4);
			}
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
