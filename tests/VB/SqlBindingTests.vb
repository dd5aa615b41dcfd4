''' <summary>
''' Checks that the combo lists the five link titles in order.
''' </summary>
Public Class SqlBindingTests
	<Fact>
	Public Sub ListsEveryLink()
		Assert.Equal({"Home", "Products", "Support", "Downloads", "Contact"}, Browser.Open("SqlBinding/DefaultVB.aspx").Items("RadComboBox1"))
	End Sub
End Class
