''' <summary>
''' Posts back once and checks that the five items appear exactly once, in order, with their image
''' paths in the same order.
''' </summary>
Public Class ProgrammaticBindingTests
	<Fact>
	Public Sub ListsTheFiveItemsOnceAfterPostBack()
		Dim page As Browser = Browser.Open("ProgrammaticBinding/DefaultVB.aspx").Post()
		Assert.Equal({"RadEditor", "RadTreeView", "RadSpell", "RadMenu", "RadTabStrip"}, page.Items("RadComboBox1"))
		Assert.Matches("ImagePath=""e"".*ImagePath=""t"".*ImagePath=""s"".*ImagePath=""m"".*ImagePath=""tab""", page.Html)
	End Sub
End Class
