Imports Telerik.WebControls

Namespace CustomAttributes
    Public Class DefaultVB
        Inherits Telerik.QuickStart.XhtmlPage

        Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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

		Protected Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
			' A SelectedIndex of -1 means nothing is selected. SelectedItem is read only after
			' this check.
			If Me.RadComboBox1.SelectedIndex <> -1 Then
				Me.Label1.Text = "You selected picture: " + Me.RadComboBox1.SelectedItem.Text
				' The image source is "Img/" followed by the item's ImagePath attribute, so an
				' ImagePath of "t" gives "Img/t".
				Image1.Src = "Img/" & Me.RadComboBox1.SelectedItem.Attributes("ImagePath")
			End If
		End Sub 'Button1_Click

		Protected RadComboBox1 As RadComboBox
		Protected Image1 As System.Web.UI.HtmlControls.HtmlImage
		Protected WithEvents Button1 As System.Web.UI.WebControls.Button
		Protected Label1 As System.Web.UI.WebControls.Label
	End Class 'DefaultVB
End Namespace
