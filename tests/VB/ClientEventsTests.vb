''' <summary>
''' Requests items for "cab" and checks the five matching words and the footer that counts them.
''' </summary>
Public Class ClientEventsTests
	<Fact>
	Public Sub ItemsRequestListsMatchingWords()
		Dim page As Browser = Browser.Open("ClientEvents/DefaultVB.aspx").RequestItems("RadComboBox1", "cab")
		Assert.Equal({"cab", "cabbage", "cabin", "cabinet", "cable"}, page.Items("RadComboBox1"))
		Assert.Contains("Items <b>1</b>-<b>5</b> out of <b>5</b>", page.Html)
	End Sub
End Class
