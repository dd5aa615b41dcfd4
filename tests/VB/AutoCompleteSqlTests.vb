''' <summary>
''' Checks the empty-combo message. Typing "al" lists company names lower-cased as text, while the
''' value keeps the original case.
''' </summary>
Public Class AutoCompleteSqlTests
	<Fact>
	Public Sub ListsCompaniesLowerCasedAndShowsChoice()
		Dim page As Browser = Browser.Open("AutoCompleteSql/DefaultVB.aspx").Post("Button1", "x")
		Assert.Contains(">ComboBox is empty<", page.Element("Label1"))
		page.RequestItems("RadComboBox1", "al")
		Assert.Equal({"alpine crest provisions", "albatross trading post", "alder creek grocers", "almond grove foods"}, page.Items("RadComboBox1"))
		page.Choose("RadComboBox1", 1)
		Assert.Contains("text: <b>albatross trading post</b> and value : <b>Albatross Trading Post</b>", page.Element("Label1"))
	End Sub
End Class
