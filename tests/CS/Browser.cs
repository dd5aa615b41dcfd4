using System;
using System.Collections.Generic;
using System.Linq;
using System.Net;
using System.Net.Http;
using System.Text.RegularExpressions;

namespace ComboboxExamplesCS.Tests
{
	/// <summary>
	/// Drives a page of the C# site over HTTP as a browser would: gets it, keeps its form's fields
	/// (hidden fields, text boxes, checked boxes and radios, selected options) and posts them back.
	/// </summary>
	public class Browser
	{
		private static readonly HttpClient Client = new HttpClient { Timeout = TimeSpan.FromMinutes(3) };
		public static readonly string Site = (Environment.GetEnvironmentVariable("SITE_URL") ?? "http://127.0.0.1:8080") + "/cs/";

		public string Url { get; private set; }
		public string Html { get; private set; }
		public Dictionary<string, string> Fields { get; } = new Dictionary<string, string>();

		public static Browser Open(string path)
		{
			Browser browser = new Browser { Url = Site + path };
			browser.Load(Client.GetStringAsync(browser.Url).Result);
			return browser;
		}

		/// <summary>Posts the form with these name/value pairs changed; a null value leaves a field out.</summary>
		public Browser Post(params string[] changes)
		{
			Dictionary<string, string> fields = new Dictionary<string, string>(Fields);
			for (int i = 0; i < changes.Length; i += 2)
				if (changes[i + 1] == null) fields.Remove(changes[i]);
				else fields[changes[i]] = changes[i + 1];
			HttpResponseMessage response = Client.PostAsync(Url, new FormUrlEncodedContent(fields)).Result;
			Load(response.Content.ReadAsStringAsync().Result);
			response.EnsureSuccessStatusCode();
			return this;
		}

		/// <summary>Chooses an item of a combo and presses a button.</summary>
		public Browser Choose(string combo, int index, string button = "Button1")
		{
			return Post(combo + "_Index", index.ToString(), button, "x");
		}

		/// <summary>Types text in a combo and asks for its items, as the combo's script does.</summary>
		public Browser RequestItems(string combo, string text, int numberOfItems = 0)
		{
			return Post("__EVENTTARGET", combo, "__EVENTARGUMENT", "ItemsRequested:" + numberOfItems, combo, text);
		}

		public string[] Items(string combo)
		{
			return Regex.Matches(Html, "name=\"" + Regex.Escape(combo) + "_Index\" value=\"\\d+\"[^>]*/>([^<]*)")
				.Select(m => WebUtility.HtmlDecode(m.Groups[1].Value)).ToArray();
		}

		/// <summary>The text in a combo's text box.</summary>
		public string Text(string combo)
		{
			return Attribute(Regex.Match(Html, "<input[^>]*name=\"" + Regex.Escape(combo) + "\"[^>]*>").Value, "value");
		}

		public string Element(string id)
		{
			return Regex.Match(Html, "<(\\w+)[^>]*id=\"" + id + "\"[^>]*>.*?</\\1>", RegexOptions.Singleline).Value;
		}

		private void Load(string html)
		{
			Html = html;
			Fields.Clear();
			foreach (Match match in Regex.Matches(html, "<input\\b[^>]*>|<select\\b.*?</select>", RegexOptions.Singleline))
			{
				string tag = match.Value;
				string name = Attribute(tag, "name");
				string type = Attribute(tag, "type") ?? "text";
				if (name == null || tag.Contains(" disabled") || type == "submit" || type == "image") continue;
				if (tag.StartsWith("<select"))
					Fields[name] = Attribute(Regex.Match(tag, "<option[^>]* selected[^>]*>|<option[^>]*>").Value, "value");
				else if ((type != "radio" && type != "checkbox") || tag.Contains(" checked"))
					Fields[name] = Attribute(tag, "value") ?? "on";
			}
		}

		private static string Attribute(string tag, string name)
		{
			Match match = Regex.Match(tag, "\\s" + name + "=\"([^\"]*)\"");
			return match.Success ? WebUtility.HtmlDecode(match.Groups[1].Value) : null;
		}
	}
}
