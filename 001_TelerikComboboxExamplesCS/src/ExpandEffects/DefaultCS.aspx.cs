/*
 * Lets the user pick an expand animation for a combo box from a drop-down list. When the list's
 * selection changes, the handler matches the selected item's text against a fixed set of names. It
 * then assigns the matching RadComboBoxExpandEffect to RadComboBox1. Page_Load does nothing, and
 * the item fields are only declared here.
 */
using System;
using System.ComponentModel;
using System.Web;
using System.Web.UI;
using System.Web.UI.WebControls;
using System.Web.UI.HtmlControls;
using Telerik.WebControls;

namespace Telerik.ComboboxExamplesCS.ExpandEffects
{
	public class DefaultCS : Telerik.QuickStart.XhtmlPage
	{
		/// <summary>
		/// Its item texts must equal the case labels below exactly, capitals included, or no effect
		/// is matched.
		/// </summary>
		protected System.Web.UI.WebControls.DropDownList ExpandEffects;
		protected Telerik.WebControls.RadComboBoxItem radComboBoxItem1;
		protected Telerik.WebControls.RadComboBoxItem radComboBoxItem2;
		protected Telerik.WebControls.RadComboBoxItem radComboBoxItem3;
		protected Telerik.WebControls.RadComboBoxItem radComboBoxItem4;
		protected Telerik.WebControls.RadComboBoxItem radComboBoxItem5;
		protected Telerik.WebControls.RadComboBoxItem radComboBoxItem6;
		protected Telerik.WebControls.RadComboBoxItem radComboBoxItem7;
		protected Telerik.WebControls.RadComboBoxItem radComboBoxItem8;
		protected Telerik.WebControls.RadComboBoxItem radComboBoxItem9;
		protected Telerik.WebControls.RadComboBoxItem radComboBoxItem10;
		protected Telerik.WebControls.RadComboBoxItem radComboBoxItem11;
		protected Telerik.WebControls.RadComboBoxItem radComboBoxItem12;
		protected Telerik.WebControls.RadComboBoxItem radComboBoxItem13;
		protected Telerik.WebControls.RadComboBoxItem radComboBoxItem14;
		protected Telerik.WebControls.RadComboBoxItem radComboBoxItem15;
		protected Telerik.WebControls.RadComboBoxItem radComboBoxItem16;
		protected Telerik.WebControls.RadComboBoxItem radComboBoxItem17;
		protected Telerik.WebControls.RadComboBoxItem radComboBoxItem18;
		protected Telerik.WebControls.RadComboBoxItem radComboBoxItem19;
		protected Telerik.WebControls.RadComboBoxItem radComboBoxItem20;
		protected Telerik.WebControls.RadComboBoxItem radComboBoxItem21;
		protected Telerik.WebControls.RadComboBox RadComboBox1;

		# region Web Form Designer generated code
		
		private void Page_Load(object sender, System.EventArgs e)
		{}

		
		protected override void OnInit(EventArgs e)
		{
			InitializeComponent();
			base.OnInit(e);
		}
		
		/// <summary>
		/// Handlers are attached during Init, before Load and the postback's change event are
		/// raised.
		/// </summary>
		private void InitializeComponent()
		{
			this.ExpandEffects.SelectedIndexChanged += new System.EventHandler(this.ExpandEffects_SelectedIndexChanged);
			this.Load += new System.EventHandler(this.Page_Load);
		}
		
		#endregion

		private void ExpandEffects_SelectedIndexChanged(object sender, System.EventArgs e)
		{
			// Starts as the enum value cast from -1. That value is what gets assigned if the
			// selected text matches none of the cases.
			RadComboBoxExpandEffect ec = (RadComboBoxExpandEffect)(-1);            
			// Matching is on the display text, not the item value, and is case-sensitive, so
			// "fade" would not select Fade.
			switch (ExpandEffects.SelectedItem.Text)
			{
				// Each label spells the enum member name, so "GradientWipe" maps to
				// RadComboBoxExpandEffect.GradientWipe.
				case "Barn":
					ec = RadComboBoxExpandEffect.Barn;
					break;
				case "Blinds":
					ec = RadComboBoxExpandEffect.Blinds;
					break;
				case "Checkerboard":
					ec = RadComboBoxExpandEffect.Checkerboard;
					break;
				case "Fade":
					ec = RadComboBoxExpandEffect.Fade;
					break;
				case "GradientWipe":
					ec = RadComboBoxExpandEffect.GradientWipe;
					break;
				case "Inset":
					ec = RadComboBoxExpandEffect.Inset;
					break;
				case "Iris":
					ec = RadComboBoxExpandEffect.Iris;
					break;
				case "Pixelate":
					ec = RadComboBoxExpandEffect.Pixelate;
					break;
				case "RadialWipe":
					ec = RadComboBoxExpandEffect.RadialWipe;
					break;
				case "RandomBars":
					ec = RadComboBoxExpandEffect.RandomBars;
					break;
				case "RandomDissolve":
					ec = RadComboBoxExpandEffect.RandomDissolve;
					break;
				case "Slide":
					ec = RadComboBoxExpandEffect.Slide;
					break;
				case "Spiral":
					ec = RadComboBoxExpandEffect.Spiral;
					break;
				case "Stretch":
					ec = RadComboBoxExpandEffect.Stretch;
					break;
				case "Strips":
					ec = RadComboBoxExpandEffect.Strips;
					break;
				case "Wheel":
					ec = RadComboBoxExpandEffect.Wheel;
					break;
				case "ZigZag":
					ec = RadComboBoxExpandEffect.ZigZag;
					break;
			}
			// This is assigned on every change, so the newest selection replaces the previous
			// effect.
			this.RadComboBox1.ExpandEffect = ec;
		}
    }
}
