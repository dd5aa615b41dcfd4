''' <summary>
''' Checks that the item chosen with Button1 stays selected after Button2, both in the text box and
''' as the checked item.
''' </summary>
Public Class OverviewTests
	<Fact>
	Public Sub ChosenItemStaysChosenAfterEitherButton()
		Dim page As Browser = Browser.Open("Overview/DefaultVB.aspx").Choose("RadComboBox1", 1)
		Assert.Equal("Rome", page.Text("RadComboBox1"))
		page.Post("Button2", "x")
		Assert.Equal("Rome", page.Text("RadComboBox1"))
		Assert.Contains("value=""1"" checked=""checked""", page.Html)
	End Sub
End Class
