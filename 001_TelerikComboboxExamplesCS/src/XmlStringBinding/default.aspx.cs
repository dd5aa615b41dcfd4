using System;
using System.Linq;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.IO;
using Telerik.QuickStart;

namespace Telerik.ComboboxExamplesCS.XmlStringBinding
{
	public class DefaultCS : Telerik.QuickStart.XhtmlPage
	{
		protected System.Web.UI.WebControls.DropDownList DropDownList1;
		protected Telerik.WebControls.RadComboBox RadComboBox1;

		// Bind the RadComboBox with an XML, loaded into a string
		private void BindComboBox()
		{
			string xmlFile = "~/Combobox/Examples/Programming/XmlStringBinding/combobox.xml";

			//Read the XML into a variable
			StreamReader streamReader = new StreamReader(Server.MapPath(xmlFile));
			string xmlString = streamReader.ReadToEnd();
			// The reader is closed only when ReadToEnd succeeds; an exception leaves the file
			// handle open.
			streamReader.Close();

			//Load the RadComboBox from the value of the XML variable
			RadComboBox1.LoadXmlString(xmlString);
		}

		private void Page_Load(object sender, System.EventArgs e)
		{
			// Items come from the XML only on the first request; on postbacks the list keeps the
			// items restored from view state, so rebinding here would replace them.
			if (!Page.IsPostBack)
				BindComboBox();
		}
		protected override void OnInit(EventArgs e)
		{
			// CODEGEN: This call is required by the ASP.NET Web Form Designer.
			InitializeComponent();
			// Load is wired before base.OnInit runs, so Page_Load is attached before the page
			// raises Load.
			base.OnInit(e);
		}

		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InitializeComponent()
		{
			this.Load += new System.EventHandler(this.Page_Load);

		}

	}
}
