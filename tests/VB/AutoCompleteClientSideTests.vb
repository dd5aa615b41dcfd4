''' <summary>
''' Checks that the combo's thirty items are in ordinal order and that the label shows the chosen
''' item. Posted free text is kept only once CheckBox1 is on.
''' </summary>
Public Class AutoCompleteClientSideTests
	<Fact>
	Public Sub ShowsChosenAddressAndKeepsTypedTextOnlyWhenAllowed()
		Dim page As Browser = Browser.Open("AutoCompleteClientSide/DefaultVB.aspx")
		Dim items As String() = page.Items("RadComboBox1")
		Assert.Equal(30, items.Length)
		Assert.Equal("amara@mail.example", items(0))
		Assert.Equal(items.OrderBy(Function(i) i, StringComparer.Ordinal), items)
		page.Choose("RadComboBox1", 2)
		Assert.Contains("email: astrid@mail.example<", page.Element("Label1"))
		' Without CheckBox1 the typed text is dropped, and the combo shows the earlier choice
		' again.
		page.Post("RadComboBox1", "a&b <3", "Button1", "x")
		Assert.Equal("astrid@mail.example", page.Text("RadComboBox1"))
		page.Post("CheckBox1", "on").Post("RadComboBox1", "a&b <3", "Button1", "x")
		' The kept text reaches the label HTML-encoded.
		Assert.Contains("email: a&amp;b &lt;3<", page.Element("Label1"))
	End Sub
End Class
