/*
 * Lists skin folders as radio buttons and applies the picked skin to a combo box. On the first
 * request, Page_Load reads the subfolders of the combo's SkinsPath, drops some by name, binds the
 * rest and selects the entry matching the current Skin. PreRender then gives each button a
 * thumbnail image, and a selection change copies the item's value into Skin.
 */
using System;
using System.Collections;
using System.ComponentModel;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using System.IO;
using Telerik.WebControls;

namespace Telerik.ComboboxExamplesCS.Skinning
{
	public class DefaultCS : Telerik.QuickStart.XhtmlPage
	{
		protected System.Web.UI.WebControls.RadioButtonList SkinChooser;
		protected Telerik.WebControls.RadComboBox RadComboBox1;
		protected System.Web.UI.WebControls.RadioButtonList RadioButtonList1;

		# region Web Form Designer generated code
		
		private void Page_Load(object sender, System.EventArgs e)
		{
			if (!(this.Page.IsPostBack))
			{
				string skinFolder = Server.MapPath( this.RadComboBox1.SkinsPath);   
                
				DirectoryInfo di = new DirectoryInfo(skinFolder);
				DirectoryInfo[] dirs = di.GetDirectories();
				ArrayList skins = new ArrayList();
                
				foreach (DirectoryInfo dir in dirs)
					if (!(dir.Name.ToLower().StartsWith("vertical")) && (dir.Name != "DifferentTabs"))
							skins.Add(dir);
                
				this.RadioButtonList1.DataSource = skins;
				this.RadioButtonList1.DataBind();
                
				ListItem itm = this.RadioButtonList1.Items.FindByValue(this.RadComboBox1.Skin);
				itm.Selected = true;
			}
		}
		private void DefaultCS_PreRender(object sender, System.EventArgs e)
		{
			foreach (ListItem itm in this.RadioButtonList1.Items)
			{
				// This runs on every request after the events, so the image markup is rebuilt each
				// time. Clicking the image clicks the radio button's parent element.
				itm.Text = String.Format("<img src='thumbnails/{0}.gif' alt='' onclick='this.parentNode.click();'/> {0}", itm.Value);
			}
		}

		
		protected override void OnInit(EventArgs e)
		{
			InitializeComponent();
			base.OnInit(e);
		}
		
		private void InitializeComponent()
		{
			this.RadioButtonList1.SelectedIndexChanged += new System.EventHandler(this.RadioButtonList1_SelectedIndexChanged);
			this.Load += new System.EventHandler(this.Page_Load);
			this.PreRender += new EventHandler(this.DefaultCS_PreRender);
		}
		
		#region Event Handling

		
		private void RadioButtonList1_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			this.RadComboBox1.Skin = this.RadioButtonList1.Items[this.RadioButtonList1.SelectedIndex].Value;
		}
		#endregion
		#endregion
    }
}
