''' <summary>
''' Checks that all four combos list the same three items.
''' </summary>
Public Class DataBindingTests
	<Fact>
	Public Sub EachComboListsOneTwoThree()
		Dim page As Browser = Browser.Open("DataBinding/DefaultVB.aspx")
		' Combo names are built from the index, RadComboBox1 to RadComboBox4.
		For i As Integer = 1 To 4
			Assert.Equal({"One", "Two", "Three"}, page.Items("RadComboBox" & i))
		Next
		' Only RadComboBox3 and RadComboBox4 have values.
		Assert.Equal(2, Regex.Matches(page.Html, "data-value=""Two""").Count)
	End Sub
End Class
