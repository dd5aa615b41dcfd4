''' <summary>
''' Edits the first grid row through its two combos and checks that the update survives a fresh
''' visit. It then cancels editing and moves to another page.
''' </summary>
Public Class ComboInGridTests
	''' <summary>
	''' Row is the name prefix of the first data row; ctl00 under it edits or updates, and ctl01
	''' cancels.
	''' </summary>
	Const Row As String = "DataGrid1$ctl02$", Company As String = Row & "RadComboBox1", Contact As String = Row & "RadComboBox2"

	<Fact>
	Public Sub EditUpdateCancelAndPage()
		Dim page As Browser = Browser.Open("ComboInGrid/DefaultVB.aspx")
		' Captures the row's key, company and contact cells before editing, to compare with the
		' combos' texts.
		Dim cells As Match = Regex.Match(page.Html, "<td>(\w{5})</td><td>([^<]*)</td><td>([^<]*)</td>")
		page.Post("__EVENTTARGET", Row & "ctl00")
		Dim companies As String() = page.Items(Company), contacts As String() = page.Items(Contact)
		Assert.Equal(30, companies.Length)
		Assert.Equal(30, contacts.Length)
		Assert.Equal(cells.Groups(2).Value, page.Text(Company))
		Assert.Equal(cells.Groups(3).Value, page.Text(Contact))
		' the cache keeps earlier runs' edits: pick names other than the row's
		Dim c As Integer = Array.FindLastIndex(companies, Function(n) n <> page.Text(Company))
		Dim k As Integer = Array.FindLastIndex(contacts, Function(n) n <> page.Text(Contact))
		Dim updated As String = $"<td>{cells.Groups(1)}</td><td>{companies(c)}</td><td>{contacts(k)}</td>"
		' Posting ctl00 while the row is editing saves the chosen indexes.
		page.Post(Company & "_Index", c.ToString(), Contact & "_Index", k.ToString(), "__EVENTTARGET", Row & "ctl00")
		Assert.Contains(updated, page.Html)
		' A fresh session sees the saved row; after ctl01 the row leaves edit mode, so no combo
		' items render.
		page = Browser.Open("ComboInGrid/DefaultVB.aspx").Post("__EVENTTARGET", Row & "ctl00").Post("__EVENTTARGET", Row & "ctl01")
		Assert.Contains(updated, page.Html)
		Assert.Empty(page.Items(Company))
		page.Post("__EVENTTARGET", "DataGrid1$ctl13$ctl01")
		Assert.Contains("<td>DUNRT</td>", page.Html)
	End Sub
End Class
