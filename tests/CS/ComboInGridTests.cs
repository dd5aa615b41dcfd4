/*
 * Edits the grid's first data row through its two combos, with the row's ctl00 link starting the
 * edit and, posted again, updating. It then cancels an edit with ctl01 and moves to another page.
 */
using System;
using System.Text.RegularExpressions;
using Xunit;

namespace ComboboxExamplesCS.Tests
{
	public class ComboInGridTests
	{
		/// <summary>
		/// The first data row's naming prefix and the posted names of its company and contact
		/// combos.
		/// </summary>
		const string Row = "DataGrid1$ctl02$", Company = Row + "RadComboBox1", Contact = Row + "RadComboBox2";

		[Fact]
		public void EditUpdateCancelAndPage()
		{
			Browser page = Browser.Open("ComboInGrid/DefaultCS.aspx");
			// Captures the first row's key, company and contact cells before editing, so the edit
			// form's texts can be checked against them.
			Match row = Regex.Match(page.Html, "<td>(\\w{5})</td><td>([^<]*)</td><td>([^<]*)</td>");
			page.Post("__EVENTTARGET", Row + "ctl00");
			string[] companies = page.Items(Company), contacts = page.Items(Contact);
			Assert.Equal(30, companies.Length);
			Assert.Equal(30, contacts.Length);
			Assert.Equal(row.Groups[2].Value, page.Text(Company));
			Assert.Equal(row.Groups[3].Value, page.Text(Contact));
			// the cache keeps earlier runs' edits: pick names other than the row's
			int c = Array.FindLastIndex(companies, n => n != page.Text(Company));
			int k = Array.FindLastIndex(contacts, n => n != page.Text(Contact));
			string updated = $"<td>{row.Groups[1]}</td><td>{companies[c]}</td><td>{contacts[k]}</td>";
			page.Post(Company + "_Index", c.ToString(), Contact + "_Index", k.ToString(), "__EVENTTARGET", Row + "ctl00");
			Assert.Contains(updated, page.Html);
			// a typed contact that is not in the list is refused: the row keeps its contact
			page.Post("__EVENTTARGET", Row + "ctl00").Post(Contact, "Nobody Listed", "__EVENTTARGET", Row + "ctl00");
			Assert.Contains(updated, page.Html);
			// In a fresh session, editing and then cancelling must leave the updated row and
			// render no combo items.
			page = Browser.Open("ComboInGrid/DefaultCS.aspx").Post("__EVENTTARGET", Row + "ctl00").Post("__EVENTTARGET", Row + "ctl01");
			Assert.Contains(updated, page.Html);
			Assert.Empty(page.Items(Company));
			// The posted link in the grid's ctl13 row should bring up a page that shows the row
			// keyed DUNRT.
			page.Post("__EVENTTARGET", "DataGrid1$ctl13$ctl01");
			Assert.Contains("<td>DUNRT</td>", page.Html);
		}
	}
}
