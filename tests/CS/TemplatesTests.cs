/*
 * Drives two date pickers built from calendars inside combo item templates, with regex helpers
 * pulling postback arguments from the rendered links. The test picks a start date, moves the
 * second calendar's month, picks an end date, then moves the first calendar, checking which combo
 * is open and that the first date is kept.
 */
using System;
using System.Text.RegularExpressions;
using Xunit;

namespace ComboboxExamplesCS.Tests
{
	public class TemplatesTests
	{
		/// <summary>
		/// xUnit creates a new instance for each test, so each test starts on a freshly opened
		/// page.
		/// </summary>
		Browser page = Browser.Open("Templates/DefaultCS.aspx");

		/// <summary>
		/// Posts calendar n's event with the given argument, and checks the template's table text
		/// before and after so a lost round trip fails at once.
		/// </summary>
		void Click(int n, string argument)
		{
			Assert.Contains("Miriam</td><td>Castellano", page.Html);
			page.Post("__EVENTTARGET", $"RadComboBox{n}$i0$Calendar{n}", "__EVENTARGUMENT", argument);
			Assert.Contains("Victor</td><td>Hale", page.Html);
		}

		/// <summary>
		/// Takes the postback argument of calendar n's link whose text is 15.
		/// </summary>
		string Day(int n) => Regex.Match(page.Html, $"Calendar{n}','(\\d+)'\\)\"[^>]*>15<").Groups[1].Value;
		string Month(int n) => Regex.Match(page.Html, $"Calendar{n}','(V\\d+)'").Groups[1].Value;
		bool Open(int n) => Regex.IsMatch(page.Html, $"rcbOpen\">\\s*<input[^>]*name=\"RadComboBox{n}\"");

		static string Date(string day)
		{
			// A day argument counts days from the fixed base date, and the result is written as
			// year/month/day without leading zeros.
			DateTime d = new DateTime(2000, 1, 1).AddDays(int.Parse(day));
			return $"{d.Year}/{d.Month}/{d.Day}";
		}

		[Fact]
		public void PickDayAndChangeMonth()
		{
			string from = Day(1);
			Click(1, from);
			Assert.Equal(Date(from), page.Text("RadComboBox1"));
			Click(2, Month(2));
			Assert.True(Open(2) && !Open(1));
			string to = Day(2);
			Click(2, to);
			Assert.Equal(Date(to), page.Text("RadComboBox2"));
			Assert.False(Open(2));
			Click(1, Month(1));
			Assert.True(Open(1) && !Open(2));
			Assert.Equal(Date(from), page.Text("RadComboBox1"));
		}
	}
}
