/*
 * Drives three templated RadComboBoxes: two hold calendars for picking a start date and an end
 * date, and one holds a grid of employees. Changing a calendar's month keeps that combo's dropdown
 * open on the next load and closes the other one. Picking a date writes it as year/month/day into
 * the selected item's text and closes the dropdown. Every load queries all employees into that
 * grid, and Render lower-cases three td align values in the page markup.
 */
namespace Telerik.ComboboxExamplesCS.Templates
{
	using System;
	using System.Data;
	using System.Data.OleDb;
	using System.Web.UI;
	using System.Web.UI.WebControls;
	using Telerik.QuickStart;
	using Telerik.WebControls;
	
	public class DefaultCS : XhtmlPage
	{
		protected System.Web.UI.WebControls.DataGrid DataGrid1;
		protected Telerik.WebControls.RadComboBox RadComboBox1;
		protected Telerik.WebControls.RadComboBox RadComboBox2;
		protected Telerik.WebControls.RadComboBox RadComboBox3;
		
		/// <summary>
		/// The date is built as year/month/day with no zero padding, so single-digit months and
		/// days stay one digit.
		/// </summary>
		private string FormatDate(System.DateTime date)
		{
			return string.Format("{0}/{1}/{2}", date.Year, date.Month, date.Day);
		}

		private void Page_Load(object sender, EventArgs e)
		{
			// This runs on every request, postbacks included, so the grid is bound again each
			// time.
			LoadSupervisors();
		}
	
		// Load supervisors list from the database
		private void LoadSupervisors()
		{
			string DBPath = Server.MapPath("~/Combobox/Data/NWind.mdb");
			OleDbConnection database = new OleDbConnection(@"Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + DBPath); 
			database.Open();
			string selectquery = "SELECT * from Employees";
			OleDbDataAdapter adapter = new OleDbDataAdapter(selectquery, database);
			DataTable data = new DataTable();
			adapter.Fill(data);
			database.Close();

			// The grid sits in the selected item's template, so FindControl on that item finds it;
			// the cast requires the control named SupervisorGrid to be a DataGrid.
			DataGrid grid = (DataGrid)this.RadComboBox3.SelectedItem.FindControl("SupervisorGrid");
			grid.DataSource = data;
			grid.DataBind();	
		}

		protected void FromMonthChanged(object sender, System.Web.UI.WebControls.MonthChangedEventArgs e)
		{
			// While the user moves between months, the first combo stays open on reload and the
			// second is closed.
			RadComboBox1.OpenDropDownOnLoad = true;
			RadComboBox2.OpenDropDownOnLoad = false;
		}

		protected void FromDateChanged(object sender, System.EventArgs e)
		{
			// Calendar1 is looked up inside the template of the first combo's selected item.
			Calendar cal = (Calendar)RadComboBox1.SelectedItem.FindControl("Calendar1");
			RadComboBox1.SelectedItem.Text = FormatDate(cal.SelectedDate);
			RadComboBox1.OpenDropDownOnLoad = false;
		}

		protected void ToMonthChanged(object sender, System.Web.UI.WebControls.MonthChangedEventArgs e)
		{
			RadComboBox1.OpenDropDownOnLoad = false;
			RadComboBox2.OpenDropDownOnLoad = true;
		}

		protected void ToDateChanged(object sender, System.EventArgs e)
		{
			Calendar cal = (Calendar)RadComboBox2.SelectedItem.FindControl("Calendar2");
			RadComboBox2.SelectedItem.Text = FormatDate(cal.SelectedDate);
			RadComboBox2.OpenDropDownOnLoad = false;
		}

		protected override void Render(HtmlTextWriter writer) 
		{
			System.IO.StringWriter stringwriter = new System.IO.StringWriter();
			HtmlTextWriter rwriter = new HtmlTextWriter(stringwriter);

			// Rendering into a StringWriter first lets the whole markup be edited as one string
			// before any of it reaches the real writer.
			base.Render(rwriter);

			string results = stringwriter.ToString();
			// The replacement is case-sensitive and only changes opening td tags whose align value
			// has exactly these capitals.
			results = results.Replace("<td align=\"Center\"", "<td align=\"center\"");
			results = results.Replace("<td align=\"Right\"", "<td align=\"right\"");
			results = results.Replace("<td align=\"Left\"", "<td align=\"left\"");

			writer.Write(results);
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
			this.Load += new System.EventHandler(this.Page_Load);
		}
		#endregion
	}
}
