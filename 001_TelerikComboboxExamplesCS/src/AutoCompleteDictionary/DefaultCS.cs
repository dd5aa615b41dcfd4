/*
 * Answers a RadComboBox's on-demand item requests from a word list read out of a colon-separated
 * text file. LoadData parses the file once and keeps the table in the application Cache, so
 * Page_Load and every ItemsRequested callback share that one table. The request handler filters
 * the words by the typed prefix. It returns them in pages of 20, starting at the number of items
 * the client already holds.
 */
namespace Telerik.ComboboxExamplesCS.AutoCompleteDictionary
{
	using System;
	using System.ComponentModel;
	using System.Data;
	using System.IO;
	using System.Web;
	using System.Web.UI.WebControls;
	using System.Web.UI;
	using System.Web.UI.HtmlControls;
	using Telerik.QuickStart;
	using Telerik.WebControls;

	public class DefaultCS : XhtmlPage
	{
		protected Telerik.WebControls.RadComboBox RadComboBox1;
		protected System.Web.UI.WebControls.CheckBox CheckBox1;
		protected System.Web.UI.WebControls.CheckBox Checkbox2;
		
		/// <summary>
		/// This field is replaced by the cached table on each LoadData call; the empty table it
		/// starts with is only used until then.
		/// </summary>
		private DataTable dictionaryWords = new DataTable();
	
		private void LoadData()
		{
			string file = Server.MapPath("~/Combobox/Data/en-US.tdf");
			
			// The file is parsed only when the cache entry is missing, such as on the first
			// request.
			if(Cache["autoCompleteDictionaryWords"] == null)
			{
				dictionaryWords = new DataTable("words");
				dictionaryWords.Columns.Add("word");
				string word = String.Empty;
				StreamReader reader = File.OpenText(file);
				word = reader.ReadLine();

				while (word != null)
				{
					// Only the text before the first colon is stored; a line with no colon is
					// stored whole, because Split then returns the line itself as items[0].
					String[] items = word.Split(new Char[] {':'});
					dictionaryWords.Rows.Add(new object[] { items[0] });
					word = reader.ReadLine();
				}
				reader.Close();
				Cache["autoCompleteDictionaryWords"] = dictionaryWords;
			}
			// The table is read back from the cache even right after storing it, so both paths end
			// with the same reference.
			dictionaryWords = (DataTable)Cache["autoCompleteDictionaryWords"];
		}
		
		private void RadComboBox1_ItemsRequested(object o, RadComboBoxItemsRequestedEventArgs e)
		{
			LoadData();
			RadComboBox1.Items.Clear();			
			string filter = e.Text;
			try{
				// Single quotes are doubled for the Select expression syntax and typed wildcards
				// and brackets are bracketed to match literally; the last * is its prefix wildcard.
				DataRow[] rows = dictionaryWords.Select("word LIKE '" + System.Text.RegularExpressions.Regex.Replace((filter ?? string.Empty).Replace("'", "''"), @"[\[\]*%]", "[$0]") + "*'");
				
				int itemsPerRequest = 20;				
				// NumberOfItems is the offset of this page. With 45 matches and 20 items already
				// shown, rows 20 to 39 are added and endOffset is 40. The next request at offset
				// 40 adds rows 40 to 44, and endOffset is clamped to 45.
				int itemOffset = e.NumberOfItems;
				int endOffset = itemOffset + itemsPerRequest;
				if(endOffset > rows.Length) endOffset = rows.Length;
				
				for (int i = itemOffset; i < endOffset; i++)
					RadComboBox1.Items.Add(new RadComboBoxItem(rows[i]["word"].ToString(), rows[i]["word"].ToString()));
				
				// The message gives the highest row reached so far, for example Items 1-40 out of
				// 45.
				if(rows.Length > 0)
					e.Message = string.Format("Items <b>1</b>-<b>{0}</b> out of <b>{1}</b>", endOffset.ToString(), rows.Length.ToString());
				else
					e.Message = "No matches";
			}
			catch (Exception){
				// Any exception from Select or from building the items is reported as No matches
				// instead of failing the callback.
				e.Message = "No matches";
			}			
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
			this.CheckBox1.CheckedChanged += new System.EventHandler(this.CheckBox1_CheckedChanged);
			this.Load += new System.EventHandler(this.Page_Load);
		}
		#endregion
		
		private void CheckBox1_CheckedChanged(object sender, System.EventArgs e)
		{
			// The typed text is cleared whenever first-match marking is switched.
			RadComboBox1.Text = string.Empty;
			RadComboBox1.MarkFirstMatch = CheckBox1.Checked;
		}
	}	
}
