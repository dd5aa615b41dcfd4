/*
 * Shows four RadComboBoxes on one page. The third loads customer companies from an OLE DB database
 * on demand, filtered by the typed prefix when one is given. The fourth holds a calendar whose
 * chosen date becomes the item's text, and the button writes the texts of all four combos,
 * HTML-encoded, into a label. Render lower-cases three td align values in the full page markup
 * before writing it out.
 */
using System;
using System.Data;
using System.Data.OleDb;
using System.IO;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;

using Telerik.QuickStart;
using Telerik.WebControls;

namespace Telerik.ComboboxExamplesCS.WhatsNew
{	
	public class DefaultCS: XhtmlPage
	{	
		protected Telerik.WebControls.RadComboBox RadComboBox1;
		protected Telerik.WebControls.RadComboBox RadComboBox2;
		protected Telerik.WebControls.RadComboBox RadComboBox3;
		protected Telerik.WebControls.RadComboBox RadComboBox4;
		protected System.Web.UI.WebControls.Button Button1;
		protected System.Web.UI.WebControls.Label Label1;

		private void Page_Load(object sender, System.EventArgs e)
		{
		}
		
		protected void ToMonthChanged(object sender, System.Web.UI.WebControls.MonthChangedEventArgs e)
		{
			// Changing the month closes the fourth combo's dropdown on the next load.
			RadComboBox4.OpenDropDownOnLoad = false;
		}

		protected void ToDateChanged(object sender, System.EventArgs e)
		{
			// Calendar1 is found inside the template of the fourth combo's selected item.
			Calendar cal = (Calendar)RadComboBox4.SelectedItem.FindControl("Calendar1");
			RadComboBox4.SelectedItem.Text = FormatDate(cal.SelectedDate);
			RadComboBox4.OpenDropDownOnLoad = false;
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
			this.RadComboBox3.ItemsRequested += new RadComboBoxItemsRequestedEventHandler(this.RadComboBox3_ItemsRequested);
			this.Button1.Click += new System.EventHandler(this.Button1_Click);
		}
		#endregion
		
		private void Button1_Click(object sender, System.EventArgs e)
		{
			// Each text is encoded on its own and the texts are joined with HTML line breaks, so
			// the label shows one combo per line.
			string list = HttpUtility.HtmlEncode(RadComboBox1.Text) + "<br/>" +
						   HttpUtility.HtmlEncode(RadComboBox2.Text) + "<br/>" +
						   HttpUtility.HtmlEncode(RadComboBox3.Text) + "<br/>" +
						   HttpUtility.HtmlEncode(RadComboBox4.Text);

			Label1.Text = list;
		}
		
		private void LoadDealers(string filter)
		{		
			string DBPath = Server.MapPath("~/Combobox/Data/NWind.mdb");
			OleDbConnection database = new OleDbConnection(@"Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + DBPath); 
			database.Open();
			string selectquery = "SELECT * from Customers";
			
			// The WHERE clause and its parameter are both added only for a non-empty filter, so
			// the number of placeholders always matches the number of parameters. An empty filter
			// selects every customer.
			if (filter != string.Empty)
				selectquery += " WHERE CompanyName LIKE ?";
			
			OleDbDataAdapter adapter = new OleDbDataAdapter(selectquery, database);
			if (filter != string.Empty)
				adapter.SelectCommand.Parameters.Add(new OleDbParameter("CompanyName", filter + "%"));
			DataTable data = new DataTable();
			// The finally block closes the connection even when Fill throws.
			try { adapter.Fill(data); }
			finally { database.Close(); }
			RadComboBox3.DataSource = data;
			RadComboBox3.DataBind();
		}

		private void RadComboBox3_ItemsRequested(object o, RadComboBoxItemsRequestedEventArgs e)
		{
			// The typed text is passed straight through as the filter, so an empty box loads the
			// full list.
			LoadDealers(e.Text);
		}

		/// <summary>
		/// The date is built as year/month/day with no zero padding on the month or day.
		/// </summary>
		private string FormatDate(System.DateTime date)
		{
			return string.Format("{0}/{1}/{2}", date.Year, date.Month, date.Day);
		}

		protected override void Render(HtmlTextWriter writer) 
		{
			StringWriter stringwriter = new StringWriter();
			HtmlTextWriter rwriter = new HtmlTextWriter(stringwriter);

			// The page renders into a string first, so the align values can be rewritten in one
			// pass before output.
			base.Render(rwriter);

			string results = stringwriter.ToString();
			// Only opening td tags whose align value has exactly these capitals are changed; every
			// other casing passes through unchanged.
			results = results.Replace("<td align=\"Center\"", "<td align=\"center\"");
			results = results.Replace("<td align=\"Right\"", "<td align=\"right\"");
			results = results.Replace("<td align=\"Left\"", "<td align=\"left\"");

			writer.Write(results);
		}
	}	
}
