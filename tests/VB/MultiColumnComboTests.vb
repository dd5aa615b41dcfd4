''' <summary>
''' Checks the thirty customers rendered as table columns and the label for a choice. Requesting
''' items for "B" narrows the list to four.
''' </summary>
Public Class MultiColumnComboTests
	<Fact>
	Public Sub ListsCustomersInColumnsAndFiltersByCompany()
		Dim page As Browser = Browser.Open("MultiColumnCombo/DefaultVB.aspx")
		Assert.Equal(30, page.Items("RadComboBox1").Length)
		Assert.Matches("<td>Albatross Trading Post</td>\s*<td>Olav Brekke</td>\s*<td>Bergen</td>", page.Html)
		page.Choose("RadComboBox1", 1)
		Assert.Contains("You selected: <b>Albatross Trading Post</b>", page.Element("Label1"))
		' The "B" request replaces the list rather than adding to it, so rows from the first list
		' are gone.
		page.RequestItems("RadComboBox1", "B")
		Assert.Equal(4, page.Items("RadComboBox1").Length)
		Assert.Matches("<td>Bayleaf Kitchen Supply</td>\s*<td>Tobias Wren</td>\s*<td>Leeds</td>", page.Html)
		Assert.DoesNotContain("<td>Albatross", page.Html)
	End Sub
End Class
