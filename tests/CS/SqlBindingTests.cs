using System;
using System.IO;
using System.Linq;
using Xunit;

namespace ComboboxExamplesCS.Tests
{
	public class SqlBindingTests
	{
		[Fact]
		public void ListsEveryLink()
		{
			Assert.Equal(new[] { "Home", "Products", "Support", "Downloads", "Contact" }, Browser.Open("SqlBinding/DefaultCS.aspx").Items("RadComboBox1"));
		}

		[Fact]
		public void ClosesTheDatabaseAfterBinding()
		{
			Browser.Open("SqlBinding/DefaultCS.aspx");
			// The site runs on this machine, so its open files are listed under /proc.
			Assert.DoesNotContain(Directory.GetDirectories("/proc").SelectMany(OpenFiles), file => file.EndsWith("SqlBinding/combobox.mdb"));
		}

		private static string[] OpenFiles(string process)
		{
			try { return Directory.GetFiles(process + "/fd").Select(fd => new FileInfo(fd).LinkTarget ?? "").ToArray(); }
			catch (Exception) { return new string[0]; } // not a process, gone, or not ours to read
		}
	}
}
