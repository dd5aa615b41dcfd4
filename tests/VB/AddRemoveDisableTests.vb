''' <summary>
''' Walks one combo through disable, remove, add and enable-all postbacks; each step starts from the
''' list the previous one left, so the order matters.
''' </summary>
Public Class AddRemoveDisableTests
	<Fact>
	Public Sub DisableRemoveAddAndEnableAllChangeTheList()
		Dim page As Browser = Browser.Open("AddRemoveDisable/DefaultVB.aspx")
		page.Post("__EVENTTARGET", "LinkButton2")
		Assert.Equal({"Apple", "Banana", "Cherry", "Damson", "Elderberry"}, page.Items("RadComboBox1"))
		' Index 1 with LinkButton1 leaves that item disabled; index 2 with LinkButton2 then
		' removes Cherry.
		page.Post("RadComboBox1_Index", "1", "__EVENTTARGET", "LinkButton1")
		page.Post("RadComboBox1_Index", "2", "__EVENTTARGET", "LinkButton2")
		Assert.Equal({"Apple", "Banana", "Damson", "Elderberry"}, page.Items("RadComboBox1"))
		Assert.Matches("value=""1""[^>]*disabled=", page.Html)
		page.Post("TextBox1", "Fig", "__EVENTTARGET", "Linkbutton3")
		' Fig is inserted at the front, so the disabled item moves from value 1 to value 2.
		Assert.Equal({"Fig", "Apple", "Banana", "Damson", "Elderberry"}, page.Items("RadComboBox1"))
		Assert.Equal("Fig", page.Text("RadComboBox1"))
		Assert.Matches("value=""2""[^>]*disabled=", page.Html)
		page.Post("__EVENTTARGET", "Linkbutton4")
		Assert.DoesNotContain("disabled=", page.Html)
		Assert.Equal(5, page.Items("RadComboBox1").Length)
	End Sub
End Class
