// Stand-in for the combo box control library that the example pages were written against, which
// can't be had here: a plain ASP.NET server control with only what the pages and their markup use.
// It renders plain HTML: a text box named after the combo's UniqueID carries the typed text, and
// radio buttons named UniqueID + "_Index" carry the chosen item's index.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.Specialized;
using IListSource = System.ComponentModel.IListSource;
using System.Data;
using System.IO;
using System.Web;
using System.Web.UI;
using System.Xml;

namespace Telerik.WebControls
{
	public enum RadComboBoxExpandEffect { Barn, Blinds, Checkerboard, Fade, GradientWipe, Inset, Iris, Pixelate, RadialWipe, RandomBars, RandomDissolve, Slide, Spiral, Stretch, Strips, Wheel, ZigZag }

	public enum RadComboBoxSort { Off, Ascending, Descending }

	public class RadComboBoxItemsRequestedEventArgs : EventArgs
	{
		public string Text { get; set; }
		public int NumberOfItems { get; set; }
		public string Message { get; set; }
	}

	public delegate void RadComboBoxItemsRequestedEventHandler(object o, RadComboBoxItemsRequestedEventArgs e);

	public class RadComboBoxSelectedIndexChangedEventArgs : EventArgs
	{
		public string OldText { get; set; }
	}

	public delegate void RadComboBoxSelectedIndexChangedEventHandler(object o, RadComboBoxSelectedIndexChangedEventArgs e);

	public class RadComboBoxItemDataBoundEventArgs : EventArgs
	{
		public RadComboBoxItem Item { get; set; }
	}

	public delegate void RadComboBoxItemDataBoundEventHandler(object o, RadComboBoxItemDataBoundEventArgs e);

	/// <summary>
	/// An item; a control so that the combo's ItemTemplate can be instantiated in it.
	/// </summary>
	public class RadComboBoxItem : Control, INamingContainer, IDataItemContainer, IAttributeAccessor
	{
		private string text = string.Empty;
		private readonly AttributeCollection attributes = new AttributeCollection(new StateBag(true));
		private bool templated;

		public RadComboBoxItem() { Value = string.Empty; ToolTip = string.Empty; Enabled = true; }
		public RadComboBoxItem(string text) : this() { Text = text; }
		public RadComboBoxItem(string text, string value) : this(text) { Value = value; }

		/// <summary>The selected item's text is the combo's text, so changing it changes both.</summary>
		public string Text
		{
			get { return text; }
			set { text = value ?? string.Empty; if (Selected && Combo != null) Combo.Text = text; }
		}
		public string Value { get; set; }
		public bool Enabled { get; set; }
		public bool Selected { get; set; }
		public string ToolTip { get; set; }
		public AttributeCollection Attributes { get { return attributes; } }
		public object DataItem { get; set; }
		int IDataItemContainer.DataItemIndex { get { return Index; } }
		int IDataItemContainer.DisplayIndex { get { return Index; } }

		private RadComboBox Combo { get { return Parent as RadComboBox; } }
		private int Index { get { return Combo == null ? -1 : ((IList)Combo.Items).IndexOf(this); } }

		public void Remove()
		{
			if (Combo != null) Combo.Items.Remove(this);
		}

		string IAttributeAccessor.GetAttribute(string key) { return attributes[key]; }
		void IAttributeAccessor.SetAttribute(string key, string value) { attributes[key] = value; }

		internal void Instantiate(ITemplate template)
		{
			if (template == null || templated) return;
			templated = true;
			template.InstantiateIn(this);
		}

		internal void Set(string name, string value)
		{
			switch (name)
			{
				case "Text": Text = value; break;
				case "Value": Value = value; break;
				case "ToolTip": ToolTip = value; break;
				case "Enabled": Enabled = bool.Parse(value); break;
				case "Selected": Selected = bool.Parse(value); break;
				default: attributes[name] = value; break;
			}
		}

		internal object[] Save()
		{
			ArrayList pairs = new ArrayList();
			foreach (string key in attributes.Keys) { pairs.Add(key); pairs.Add(attributes[key]); }
			return new object[] { text, Value, Enabled, Selected, ToolTip, pairs };
		}

		internal static RadComboBoxItem Restore(object[] state)
		{
			RadComboBoxItem item = new RadComboBoxItem((string)state[0], (string)state[1]);
			item.Enabled = (bool)state[2];
			item.Selected = (bool)state[3];
			item.ToolTip = (string)state[4];
			ArrayList pairs = (ArrayList)state[5];
			for (int i = 0; i < pairs.Count; i += 2) item.attributes[(string)pairs[i]] = (string)pairs[i + 1];
			return item;
		}
	}

	/// <summary>
	/// The combo's items; they are also the combo's child controls, in the same order.
	/// </summary>
	public class RadComboBoxItemCollection : CollectionBase
	{
		private readonly RadComboBox owner;

		internal RadComboBoxItemCollection(RadComboBox owner) { this.owner = owner; }

		public RadComboBoxItem this[int index] { get { return (RadComboBoxItem)List[index]; } }
		public void Add(RadComboBoxItem item) { List.Add(item); }
		public void Insert(int index, RadComboBoxItem item) { List.Insert(index, item); }
		public void Remove(RadComboBoxItem item) { List.Remove(item); }

		protected override void OnInsertComplete(int index, object value)
		{
			owner.Controls.AddAt(index, (Control)value);
			((RadComboBoxItem)value).Instantiate(owner.ItemTemplate);
			Renumber();
		}

		protected override void OnRemoveComplete(int index, object value)
		{
			owner.Controls.Remove((Control)value);
			Renumber();
		}

		protected override void OnClearComplete() { owner.Controls.Clear(); }

		// Item IDs follow their positions, so the controls in item templates post back to the
		// same names that the page rendered.
		private void Renumber()
		{
			for (int i = 0; i < Count; i++) this[i].ID = "i" + i;
		}
	}

	[ParseChildren(true), PersistChildren(false), ValidationProperty("Text")]
	public class RadComboBox : Control, INamingContainer, IPostBackDataHandler
	{
		private const string ItemsRequestPrefix = "ItemsRequested:";
		private readonly RadComboBoxItemCollection items;
		private ITemplate itemTemplate;
		private string message;
		private string oldText;
		private string requestScript;

		public RadComboBox() { items = new RadComboBoxItemCollection(this); }

		public event RadComboBoxItemsRequestedEventHandler ItemsRequested;
		public event RadComboBoxSelectedIndexChangedEventHandler SelectedIndexChanged;
		public event RadComboBoxItemDataBoundEventHandler ItemDataBound;

		[PersistenceMode(PersistenceMode.InnerProperty)]
		public RadComboBoxItemCollection Items { get { return items; } }

		[PersistenceMode(PersistenceMode.InnerProperty), TemplateContainer(typeof(RadComboBoxItem))]
		public ITemplate ItemTemplate
		{
			get { return itemTemplate; }
			set { itemTemplate = value; foreach (RadComboBoxItem item in items) item.Instantiate(value); }
		}

		/// <summary>Until it is set, the text is the selected item's.</summary>
		public string Text
		{
			get { return (string)ViewState["Text"] ?? (SelectedItem != null ? SelectedItem.Text : string.Empty); }
			set { ViewState["Text"] = value; }
		}

		public string Value { get { return SelectedItem != null ? SelectedItem.Value : string.Empty; } }

		public int SelectedIndex
		{
			get
			{
				for (int i = 0; i < items.Count; i++) if (items[i].Selected) return i;
				return -1;
			}
			set
			{
				for (int i = 0; i < items.Count; i++) items[i].Selected = i == value;
				if (SelectedItem != null) Text = SelectedItem.Text;
			}
		}

		public RadComboBoxItem SelectedItem
		{
			get { int index = SelectedIndex; return index < 0 ? null : items[index]; }
		}

		public bool AllowCustomText { get { return Get("AllowCustomText", false); } set { ViewState["AllowCustomText"] = value; } }
		public bool MarkFirstMatch { get { return Get("MarkFirstMatch", false); } set { ViewState["MarkFirstMatch"] = value; } }
		public bool AutoPostBack { get { return Get("AutoPostBack", false); } set { ViewState["AutoPostBack"] = value; } }
		public bool OpenDropDownOnLoad { get { return Get("OpenDropDownOnLoad", false); } set { ViewState["OpenDropDownOnLoad"] = value; } }
		public RadComboBoxExpandEffect ExpandEffect { get { return Get("ExpandEffect", RadComboBoxExpandEffect.Fade); } set { ViewState["ExpandEffect"] = value; } }
		public RadComboBoxSort Sort { get { return Get("Sort", RadComboBoxSort.Off); } set { ViewState["Sort"] = value; } }
		public string Skin { get { return Get("Skin", "Default"); } set { ViewState["Skin"] = value; } }
		public string SkinsPath { get { return Get("SkinsPath", "~/Combobox/Skins"); } set { ViewState["SkinsPath"] = value; } }

		/// <summary>Setting it loads the file's items; after that they live in view state.</summary>
		public string ContentFile
		{
			get { return Get("ContentFile", string.Empty); }
			set { ViewState["ContentFile"] = value; LoadContentFile(value); }
		}

		public object DataSource { get; set; }
		public string DataMember { get; set; }
		public string DataTextField { get; set; }
		public string DataValueField { get; set; }

		/// <summary>True while the request is an items request for this combo.</summary>
		public bool IsCallBack
		{
			get
			{
				return Page != null && Page.Request["__EVENTTARGET"] == UniqueID
					&& (Page.Request["__EVENTARGUMENT"] ?? string.Empty).StartsWith(ItemsRequestPrefix);
			}
		}

		private T Get<T>(string key, T fallback)
		{
			object value = ViewState[key];
			return value == null ? fallback : (T)value;
		}

		/// <summary>Adds the items of a file in the item format; the path may be ~/ or beside the page.</summary>
		public void LoadContentFile(string path)
		{
			LoadXmlString(File.ReadAllText(HttpContext.Current.Server.MapPath(path)));
		}

		/// <summary>
		/// Adds the items of &lt;Items&gt;&lt;Item Text="..." Value="..." /&gt;&lt;/Items&gt;; attributes other
		/// than Text, Value, ToolTip, Enabled and Selected become custom attributes.
		/// </summary>
		public void LoadXmlString(string xml)
		{
			XmlDocument document = new XmlDocument();
			document.LoadXml(xml);
			foreach (XmlElement element in document.DocumentElement.GetElementsByTagName("Item"))
			{
				RadComboBoxItem item = new RadComboBoxItem();
				foreach (XmlAttribute attribute in element.Attributes) item.Set(attribute.Name, attribute.Value);
				items.Add(item);
			}
		}

		public void SortItems(RadComboBoxSort sort)
		{
			if (sort == RadComboBoxSort.Off) return;
			List<RadComboBoxItem> sorted = new List<RadComboBoxItem>();
			foreach (RadComboBoxItem item in items) sorted.Add(item);
			int direction = sort == RadComboBoxSort.Descending ? -1 : 1;
			sorted.Sort(delegate(RadComboBoxItem a, RadComboBoxItem b) { return direction * string.Compare(a.Text, b.Text, StringComparison.CurrentCulture); });
			items.Clear();
			foreach (RadComboBoxItem item in sorted) items.Add(item);
		}

		/// <summary>Replaces the items with one for each row or element of DataSource.</summary>
		public override void DataBind()
		{
			OnDataBinding(EventArgs.Empty);
			object source = DataSource;
			DataSet set = source as DataSet;
			if (set != null) source = string.IsNullOrEmpty(DataMember) ? set.Tables[0] : set.Tables[DataMember];
			if (source is IListSource) source = ((IListSource)source).GetList();
			if (source == null) return;
			items.Clear();
			foreach (object dataItem in (IEnumerable)source)
			{
				RadComboBoxItem item = new RadComboBoxItem(Field(dataItem, DataTextField), string.IsNullOrEmpty(DataValueField) ? string.Empty : Field(dataItem, DataValueField));
				item.DataItem = dataItem;
				items.Add(item);
				item.DataBind();
				if (ItemDataBound != null) ItemDataBound(this, new RadComboBoxItemDataBoundEventArgs { Item = item });
			}
			SortItems(Sort);
		}

		private static string Field(object dataItem, string field)
		{
			return string.IsNullOrEmpty(field) ? Convert.ToString(dataItem) : DataBinder.GetPropertyValue(dataItem, field, null);
		}

		protected override object SaveViewState()
		{
			ArrayList saved = new ArrayList();
			foreach (RadComboBoxItem item in items) saved.Add(item.Save());
			return new Pair(base.SaveViewState(), saved);
		}

		protected override void LoadViewState(object state)
		{
			Pair pair = (Pair)state;
			base.LoadViewState(pair.First);
			items.Clear();
			foreach (object[] saved in (ArrayList)pair.Second) items.Add(RadComboBoxItem.Restore(saved));
		}

		/// <summary>
		/// A newly chosen item is selected; changed typed text selects the item it names (or, with
		/// MarkFirstMatch, the first it begins), else is kept only with AllowCustomText.
		/// </summary>
		public bool LoadPostData(string postDataKey, NameValueCollection postCollection)
		{
			string typed = postCollection[UniqueID];
			if (IsCallBack)
			{
				if (typed != null) Text = typed;
				return false;
			}
			int before = SelectedIndex;
			oldText = Text;
			int chosen;
			if (int.TryParse(postCollection[UniqueID + "_Index"], out chosen) && chosen != before
				&& chosen >= 0 && chosen < items.Count && items[chosen].Enabled)
			{
				SelectedIndex = chosen;
			}
			else if (typed != null && typed != Text)
			{
				RadComboBoxItem match = typed.Length == 0 ? null : Find(typed, false) ?? (MarkFirstMatch ? Find(typed, true) : null);
				if (match != null) SelectedIndex = ((IList)items).IndexOf(match);
				else if (AllowCustomText) Text = typed;
				else if (SelectedItem != null) Text = SelectedItem.Text;
			}
			return SelectedIndex != before;
		}

		private RadComboBoxItem Find(string text, bool prefix)
		{
			foreach (RadComboBoxItem item in items)
				if (item.Enabled && (prefix ? item.Text.StartsWith(text, StringComparison.OrdinalIgnoreCase) : string.Equals(item.Text, text, StringComparison.OrdinalIgnoreCase)))
					return item;
			return null;
		}

		public void RaisePostDataChangedEvent()
		{
			if (SelectedIndexChanged != null) SelectedIndexChanged(this, new RadComboBoxSelectedIndexChangedEventArgs { OldText = oldText });
		}

		/// <summary>
		/// Raises ItemsRequested after the page's Load handlers. The items a client already has stay
		/// in front of the new ones.
		/// </summary>
		protected override void OnLoad(EventArgs e)
		{
			base.OnLoad(e);
			// Here an items request is an ordinary postback that runs the whole page and renders
			// it again, while the library's combo fetches the requested items with a callback
			// outside a full postback.
			if (!IsCallBack) return;
			RadComboBoxItemsRequestedEventArgs args = new RadComboBoxItemsRequestedEventArgs();
			args.Text = Page.Request[UniqueID] ?? string.Empty;
			args.NumberOfItems = int.Parse(Page.Request["__EVENTARGUMENT"].Substring(ItemsRequestPrefix.Length));
			List<RadComboBoxItem> kept = new List<RadComboBoxItem>();
			for (int i = 0; Page.IsPostBack && i < args.NumberOfItems && i < items.Count; i++) kept.Add(items[i]);
			if (ItemsRequested != null) ItemsRequested(this, args);
			for (int i = 0; i < kept.Count; i++)
				if (!((IList)items).Contains(kept[i])) items.Insert(i, kept[i]);
			message = args.Message;
		}

		protected override void OnPreRender(EventArgs e)
		{
			base.OnPreRender(e);
			if (ItemsRequested != null) requestScript = Page.ClientScript.GetPostBackEventReference(this, ItemsRequestPrefix + "0");
		}

		protected override void Render(HtmlTextWriter writer)
		{
			writer.AddAttribute("rel", "stylesheet");
			writer.AddAttribute("href", ResolveUrl(SkinsPath + "/" + Skin + "/styles.css"));
			writer.RenderBeginTag("link");
			writer.RenderEndTag();

			writer.AddAttribute("class", "RadComboBox ComboBox_" + Skin + (OpenDropDownOnLoad ? " rcbOpen" : string.Empty));
			// The expand effect is only written out as a data attribute, and nothing here plays
			// it; the library's combo animates its drop-down with the chosen effect.
			if (ViewState["ExpandEffect"] != null) writer.AddAttribute("data-expand-effect", ExpandEffect.ToString());
			writer.RenderBeginTag("div");

			writer.AddAttribute("type", "text");
			writer.AddAttribute("id", ClientID);
			writer.AddAttribute("name", UniqueID);
			writer.AddAttribute("value", Text);
			if (requestScript != null) writer.AddAttribute("onkeyup", requestScript);
			writer.RenderBeginTag("input");
			writer.RenderEndTag();

			writer.RenderBeginTag("ul");
			for (int i = 0; i < items.Count; i++) RenderItem(writer, items[i], i);
			writer.RenderEndTag();

			if (!string.IsNullOrEmpty(message))
			{
				writer.AddAttribute("class", "rcbMessage");
				writer.RenderBeginTag("div");
				writer.Write(message);
				writer.RenderEndTag();
			}
			writer.RenderEndTag();
		}

		private void RenderItem(HtmlTextWriter writer, RadComboBoxItem item, int index)
		{
			writer.AddAttribute("class", "rcbItem" + (item.Selected ? " rcbSelected" : string.Empty) + (item.Enabled ? string.Empty : " rcbDisabled"));
			writer.AddAttribute("data-value", item.Value);
			if (item.ToolTip.Length > 0) writer.AddAttribute("title", item.ToolTip);
			foreach (string key in item.Attributes.Keys) writer.AddAttribute(key, item.Attributes[key]);
			writer.RenderBeginTag("li");
			writer.RenderBeginTag("label");
			writer.AddAttribute("type", "radio");
			writer.AddAttribute("name", UniqueID + "_Index");
			writer.AddAttribute("value", index.ToString());
			if (item.Selected) writer.AddAttribute("checked", "checked");
			if (!item.Enabled) writer.AddAttribute("disabled", "disabled");
			if (AutoPostBack) writer.AddAttribute("onclick", "this.form.submit()");
			writer.RenderBeginTag("input");
			writer.RenderEndTag();
			if (!item.HasControls()) writer.WriteEncodedText(item.Text);
			writer.RenderEndTag();
			item.RenderControl(writer);
			writer.RenderEndTag();
		}
	}
}
