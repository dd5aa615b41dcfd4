/*
 * Supplies a RadComboBox with dictionary words on demand. LoadData parses a colon-separated word
 * file into a one-column table once and shares it through the application Cache. The
 * ItemsRequested handler filters that table by the typed prefix and returns up to 20 more matches
 * per request. Page_Load fills the cache on the first request, so the first callback does not have
 * to parse the file.
 */
namespace Telerik.ComboboxExamplesCS.ClientEvents
{
	using System;
	using System.Data;
	using System.Web;
	using System.Web.UI.WebControls;
	using System.Web.UI.HtmlControls;
	using System.IO;
	using Telerik.QuickStart;
	using Telerik.WebControls;
	
	public class DefaultCS : XhtmlPage
	{
		protected Telerik.WebControls.RadComboBox RadComboBox1;
		private DataTable dictionaryWords = new DataTable();
	
		private void LoadData()
		{
			string file = Server.MapPath("~/Combobox/Data/en-US.tdf");
			
			// Parsing happens only when the cache has no entry; after that, every call just reads
			// the table back.
			if(Cache["dictionaryWords"] == null)
			{
				dictionaryWords = new DataTable("words");
				dictionaryWords.Columns.Add("word");
				string word = String.Empty;
				StreamReader reader = File.OpenText(file);
				word = reader.ReadLine();

				while (word != null)
				{
					// Each line is trimmed before it is split, so surrounding spaces never reach
					// the stored word; for example, a line " apple:x" stores apple.
					String[] items = word.Trim().Split(new Char[] {':'});
					dictionaryWords.Rows.Add(new object[] { items[0] });
					word = reader.ReadLine();
				}
				reader.Close();
				Cache["dictionaryWords"] = dictionaryWords;
			}
			dictionaryWords = (DataTable)Cache["dictionaryWords"];
		}
		
		private void RadComboBox1_ItemsRequested(object o, RadComboBoxItemsRequestedEventArgs e)
		{
			LoadData();
			RadComboBox1.Items.Clear();			
			string filter = e.Text;
			// Doubled quotes and bracketed wildcards ([*], [%], [[], []]) keep the filter literal
			// inside the Select expression; the last * matches any ending.
			DataRow[] rows = dictionaryWords.Select("word LIKE '" + System.Text.RegularExpressions.Regex.Replace((filter ?? string.Empty).Replace("'", "''"), @"[\[\]*%]", "[$0]") + "*'");
			
			int itemsPerRequest = 20;				
			// With 7 matches and NumberOfItems 0, endOffset 20 is clamped to 7 and all seven words
			// are added. A later request with NumberOfItems 7 adds none.
			int itemOffset = e.NumberOfItems;
			int endOffset = itemOffset + itemsPerRequest;
			if(endOffset > rows.Length) endOffset = rows.Length;
			
			for (int i = itemOffset; i < endOffset; i++)
				RadComboBox1.Items.Add(new RadComboBoxItem(rows[i]["word"].ToString()));
		
			// The message is set in every case; with no matches it shows 0 as both the upper bound
			// and the total.
			e.Message = string.Format("Items <b>1</b>-<b>{0}</b> out of <b>{1}</b>", endOffset.ToString(), rows.Length.ToString());
		}

		private void Page_Load(object sender, System.EventArgs e)
		{
			if (!this.Page.IsPostBack)
				LoadData();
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
			this.Load += new System.EventHandler(this.Page_Load);
		}
		#endregion
	}	
}
