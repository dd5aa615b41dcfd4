''' <summary>
''' Checks that the combo lists the four colour items in order.
''' </summary>
Public Class XmlStringBindingTests
	<Fact>
	Public Sub ListsTheFilesItems()
		Assert.Equal({"Red", "Green", "Blue", "Yellow"}, Browser.Open("XmlStringBinding/DefaultVB.aspx").Items("RadComboBox1"))
	End Sub
End Class
