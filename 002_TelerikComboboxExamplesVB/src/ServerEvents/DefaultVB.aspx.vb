Imports Telerik.WebControls

Namespace ServerEvents
    Public Class DefaultVB
        Inherits Telerik.QuickStart.XhtmlPage

        Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
            ' The label is cleared on every request, so a message shows only when the selection
            ' changed during this postback.
            Label1.Text = String.Empty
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

		Private Sub RadComboBox1_SelectedIndexChanged(ByVal o As Object, ByVal e As Telerik.WebControls.RadComboBoxSelectedIndexChangedEventArgs) Handles RadComboBox1.SelectedIndexChanged
			' Both the new text and the old text are HTML-encoded because the label renders its
			' text as markup.
			Label1.Text = String.Format("Currently selected item: '{0}'. Previosly selected item: '{1}'", Server.HtmlEncode(RadComboBox1.SelectedItem.Text), Server.HtmlEncode(e.OldText))
			Label1.Text += " Value: " + RadComboBox1.SelectedItem.Value
		End Sub 'RadComboBox1_SelectedIndexChanged

		Protected WithEvents RadComboBox1 As RadComboBox
		Protected Label1 As System.Web.UI.WebControls.Label
	End Class 'DefaultVB
End Namespace
