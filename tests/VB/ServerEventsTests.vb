''' <summary>
''' Checks that the label names the new and previous item after a change, and is empty after a
''' postback that changes nothing.
''' </summary>
Public Class ServerEventsTests
	<Fact>
	Public Sub ChoosingAnotherItemShowsTheChange()
		Dim page As Browser = Browser.Open("ServerEvents/DefaultVB.aspx").Post("RadComboBox1_Index", "2")
		Assert.Contains("Currently selected item: 'Athens'. Previosly selected item: 'Oslo' Value: GR", page.Element("Label1"))
		page.Post()
		Assert.Equal("<span id=""Label1""></span>", page.Element("Label1"))
	End Sub
End Class
