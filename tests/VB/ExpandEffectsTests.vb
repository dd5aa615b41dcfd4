''' <summary>
''' Checks that no expand-effect attribute renders until one of the seventeen options is posted;
''' after that it appears.
''' </summary>
Public Class ExpandEffectsTests
	<Fact>
	Public Sub ChosenEffectIsRendered()
		Dim page As Browser = Browser.Open("ExpandEffects/DefaultVB.aspx")
		Assert.Equal(17, Regex.Matches(page.Html, "<option").Count)
		Assert.DoesNotContain("data-expand-effect", page.Html)
		Assert.Contains("data-expand-effect=""Checkerboard""", page.Post("ExpandEffects", "Checkerboard").Html)
	End Sub
End Class
