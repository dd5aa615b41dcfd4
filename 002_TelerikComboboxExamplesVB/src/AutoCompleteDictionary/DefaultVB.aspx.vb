Imports Telerik.WebControls
Imports System.Data
Imports System.IO

Namespace AutoCompleteDictionary
	Public Class DefaultVB
		Inherits Telerik.QuickStart.XhtmlPage
		Private dictionaryWords As New DataTable()

		''' <summary>
		''' Same loading as the ClientEvents page but without trimming, so spaces around a word are
		''' kept. The words are cached under their own key, "autoCompleteDictionaryWords", so the
		''' ClientEvents page's trimmed words are not served here.
		''' </summary>
		Private Sub LoadData()
			Dim dictionaryFilePath As String = Server.MapPath("~/Combobox/Data/en-US.tdf")
			' Only load the data if it is not present in the cache
			If Cache("autoCompleteDictionaryWords") Is Nothing Then
				Dim dataTable As New DataTable("words")
				dataTable.Columns.Add("word")
				Dim temp As [String] = [String].Empty
				Dim objReader As StreamReader = File.OpenText(dictionaryFilePath)
				temp = objReader.ReadLine()
				Do Until temp Is Nothing
					Dim word As [String] = temp.Split(":"c)(0)
					dataTable.Rows.Add(New [String]() {word})
					' Reads the next line from the file.
					temp = objReader.ReadLine()
				Loop
				objReader.Close()
				Cache("autoCompleteDictionaryWords") = dataTable
			End If
			dictionaryWords = CType(Cache("autoCompleteDictionaryWords"), DataTable)
		End Sub 'LoadData 

		Private Sub RadComboBox1_ItemsRequested(ByVal o As [Object], ByVal e As Telerik.WebControls.RadComboBoxItemsRequestedEventArgs) Handles RadComboBox1.ItemsRequested
			LoadData()

			RadComboBox1.Items.Clear()
			Dim text As String = e.Text
			' Any failure in the filter or the paging is reported to the client as "No matches".
			Try
				' Typed wildcards and brackets are bracketed so that they match literally.
				Dim words As DataRow() = dictionaryWords.[Select]("word LIKE '" + Replace(System.Text.RegularExpressions.Regex.Replace(text, "[\[\]*%]", "[$0]"), "'", "''") + "*'")

				Dim itemsPerRequest As Integer = 20
				Dim itemOffset As Integer = e.NumberOfItems
				' With 20 items already loaded and 45 matches, rows 20 to 39 are added. The end is
				' capped at the number of matches.
				Dim endOffset As Integer = itemOffset + itemsPerRequest
				If endOffset > words.Length Then
					endOffset = words.Length
				End If

				For i As Integer = itemOffset To endOffset - 1
					' The word is used as both the text and the value.
					RadComboBox1.Items.Add(New RadComboBoxItem(words(i)("word").ToString(), words(i)("word").ToString()))
				Next
				' Zero matches gives "No matches" instead of "Items 1-0 out of 0".
				If words.Length > 0 Then
					e.Message = [String].Format("Items <b>1</b>-<b>{0}</b> out of <b>{1}</b>", endOffset.ToString(), words.Length.ToString())
				Else
					e.Message = "No matches"
				End If
			Catch ex As Exception
				e.Message = "No matches"
			End Try
		End Sub 'RadComboBox1_ItemsRequested 

		Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
			If Not Page.IsPostBack Then
				LoadData()
			End If
		End Sub 'Page_Load


#Region " Web Form Designer Generated Code "

		'This call is required by the Web Form Designer.
		Private Sub InitializeComponent()

		End Sub

		Protected Overrides Sub OnInit(ByVal e As System.EventArgs)
			'CODEGEN: This method call is required by the Web Form Designer
			'Do not modify it using the code editor.
			InitializeComponent()
			MyBase.OnInit(e)
		End Sub

#End Region

		Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles CheckBox1.CheckedChanged
			' The text is cleared whenever the option changes.
			RadComboBox1.Text = String.Empty
			RadComboBox1.MarkFirstMatch = CheckBox1.Checked
		End Sub 'CheckBox1_CheckedChanged

		Protected WithEvents RadComboBox1 As RadComboBox
		Protected WithEvents CheckBox1 As System.Web.UI.WebControls.CheckBox
		Protected Checkbox2 As System.Web.UI.WebControls.CheckBox
	End Class 'DefaultVB
End Namespace
