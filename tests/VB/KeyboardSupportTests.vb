''' <summary>
''' The page opens with four combo items and both buttons rendered.
''' </summary>
Public Class KeyboardSupportTests
	<Fact>
	Public Sub OpensWithComboItemsAndButtons()
		Dim page As Browser = Browser.Open("KeyboardSupport/DefaultVB.aspx")
		Assert.Equal(4, page.Items("RadComboBox1").Length)
		Assert.Contains("name=""Button1""", page.Html)
		Assert.Contains("name=""Button2""", page.Html)
	End Sub
End Class
