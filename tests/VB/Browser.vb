Imports System.Net
Imports System.Net.Http

''' <summary>
''' Drives a page of the VB site over HTTP as a browser would: gets it, keeps its form's fields
''' (hidden fields, text boxes, checked boxes and radios, selected options) and posts them back.
''' </summary>
Public Class Browser
	Private Shared ReadOnly Client As New HttpClient With {.Timeout = TimeSpan.FromMinutes(3)}
	Public Shared ReadOnly Site As String = If(Environment.GetEnvironmentVariable("SITE_URL"), "http://127.0.0.1:8080") & "/vb/"

	Public Property Url As String
	Public Property Html As String
	Public ReadOnly Property Fields As New Dictionary(Of String, String)

	Public Shared Function Open(path As String) As Browser
		Dim browser As New Browser With {.Url = Site & path}
		browser.Load(Client.GetStringAsync(browser.Url).Result)
		Return browser
	End Function

	''' <summary>Posts the form with these name/value pairs changed; a Nothing value leaves a field out.</summary>
	Public Function Post(ParamArray changes As String()) As Browser
		Dim posted As New Dictionary(Of String, String)(Fields)
		For i As Integer = 0 To changes.Length - 1 Step 2
			If changes(i + 1) Is Nothing Then posted.Remove(changes(i)) Else posted(changes(i)) = changes(i + 1)
		Next
		Dim response As HttpResponseMessage = Client.PostAsync(Url, New FormUrlEncodedContent(posted)).Result
		Load(response.Content.ReadAsStringAsync().Result)
		response.EnsureSuccessStatusCode()
		Return Me
	End Function

	''' <summary>Chooses an item of a combo and presses a button.</summary>
	Public Function Choose(combo As String, index As Integer, Optional button As String = "Button1") As Browser
		Return Post(combo & "_Index", index.ToString(), button, "x")
	End Function

	''' <summary>Types text in a combo and asks for its items, as the combo's script does.</summary>
	Public Function RequestItems(combo As String, text As String, Optional numberOfItems As Integer = 0) As Browser
		Return Post("__EVENTTARGET", combo, "__EVENTARGUMENT", "ItemsRequested:" & numberOfItems, combo, text)
	End Function

	Public Function Items(combo As String) As String()
		Return Regex.Matches(Html, "name=""" & Regex.Escape(combo) & "_Index"" value=""\d+""[^>]*/>([^<]*)").
			Select(Function(m) WebUtility.HtmlDecode(m.Groups(1).Value)).ToArray()
	End Function

	''' <summary>The text in a combo's text box.</summary>
	Public Function Text(combo As String) As String
		Return Attribute(Regex.Match(Html, "<input[^>]*name=""" & Regex.Escape(combo) & """[^>]*>").Value, "value")
	End Function

	Public Function Element(id As String) As String
		Return Regex.Match(Html, "<(\w+)[^>]*id=""" & id & """[^>]*>.*?</\1>", RegexOptions.Singleline).Value
	End Function

	Private Sub Load(page As String)
		Html = page
		Fields.Clear()
		For Each match As Match In Regex.Matches(page, "<input\b[^>]*>|<select\b.*?</select>", RegexOptions.Singleline)
			Dim tag As String = match.Value
			Dim name As String = Attribute(tag, "name")
			Dim type As String = If(Attribute(tag, "type"), "text")
			If name Is Nothing OrElse tag.Contains(" disabled") OrElse type = "submit" OrElse type = "image" Then Continue For
			If tag.StartsWith("<select") Then
				Fields(name) = Attribute(Regex.Match(tag, "<option[^>]* selected[^>]*>|<option[^>]*>").Value, "value")
			ElseIf (type <> "radio" AndAlso type <> "checkbox") OrElse tag.Contains(" checked") Then
				Fields(name) = If(Attribute(tag, "value"), "on")
			End If
		Next
	End Sub

	Private Shared Function Attribute(tag As String, name As String) As String
		Dim match As Match = Regex.Match(tag, "\s" & name & "=""([^""]*)""")
		Return If(match.Success, WebUtility.HtmlDecode(match.Groups(1).Value), Nothing)
	End Function
End Class
