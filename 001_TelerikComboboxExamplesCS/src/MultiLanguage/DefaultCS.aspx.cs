/*
 * Reloads a combo box's items in the language picked in a radio list. On a selection change it
 * clears the items and the text. It then sets ContentFile to a path ending in comboBox, the
 * selected value and .xml, so the value X gives comboBoxX.xml.
 */
using System;
using System.ComponentModel;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using Telerik.WebControls;

namespace Telerik.ComboboxExamplesCS.MultiLanguage
{
	public class DefaultCS : Telerik.QuickStart.XhtmlPage
	{
		protected System.Web.UI.WebControls.RadioButtonList Language;
		protected Telerik.WebControls.RadComboBox RadComboBox1;

		# region Web Form Designer generated code
		
		private void Page_Load(object sender, System.EventArgs e)
		{}

		
		protected override void OnInit(EventArgs e)
		{
			InitializeComponent();
			base.OnInit(e);
		}
		
		private void InitializeComponent()
		{
			this.Language.SelectedIndexChanged += new System.EventHandler(this.Language_SelectedIndexChanged);
			this.Load += new System.EventHandler(this.Page_Load);

		}
		
		#endregion

		private void Language_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			this.RadComboBox1.Items.Clear();
			this.RadComboBox1.Text = String.Empty;
			this.RadComboBox1.ContentFile = "~/Combobox/Examples/Functionality/MultiLanguage/comboBox" + this.Language.SelectedItem.Value + ".xml";
		}
    }
}
