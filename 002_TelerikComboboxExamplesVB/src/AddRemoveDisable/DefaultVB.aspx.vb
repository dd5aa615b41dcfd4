' Fills RadComboBox1 from an XML content file on the first request only, so postbacks do not
' reload the file over the edits the buttons make. Four link-button handlers then change the list
' in place. The first clears the text and disables the selected item. The second removes the
' selected item. The third inserts TextBox1's text as a new first item and selects it. The fourth
' enables every item again, undoing the first.
Imports Telerik.WebControls

Namespace AddRemoveDisable
	Public Class DefaultVB
		Inherits Telerik.QuickStart.XhtmlPage

		Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
			If Not Page.IsPostBack Then
				'load data
				RadComboBox1.LoadContentFile("combobox.xml")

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

		Private Sub LinkButton1_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles LinkButton1.Click
			' The text is cleared in every case, even when nothing is selected and no item gets
			' disabled.
			RadComboBox1.Text = [String].Empty
			If RadComboBox1.SelectedItem IsNot Nothing Then
				RadComboBox1.SelectedItem.Enabled = False
			End If
		End Sub 'LinkButton1_Click

		Private Sub LinkButton2_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles LinkButton2.Click
			' The check is needed because SelectedItem is Nothing when no item is selected, and
			' calling Remove on it would throw.
			If RadComboBox1.SelectedItem IsNot Nothing Then
				RadComboBox1.SelectedItem.Remove()
			End If
		End Sub 'LinkButton2_Click

		Private Sub Linkbutton3_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles Linkbutton3.Click
			' The text is used as typed, because this handler does no check on it. Inserting at
			' index 0 is what lets SelectedIndex = 0 on the next line select the new item.
			RadComboBox1.Items.Insert(0, New RadComboBoxItem(TextBox1.Text))
			RadComboBox1.SelectedIndex = 0
		End Sub 'Linkbutton3_Click

		Private Sub Linkbutton4_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles Linkbutton4.Click
			' Every item is enabled, including ones that were never disabled.
			For Each item As RadComboBoxItem In RadComboBox1.Items
				item.Enabled = True
			Next
		End Sub 'Linkbutton4_Click

		Protected TextBox1 As System.Web.UI.WebControls.TextBox
		Protected RadComboBox1 As RadComboBox
		Protected DropDownList1 As System.Web.UI.WebControls.DropDownList
		Protected DataGrid1 As System.Web.UI.WebControls.DataGrid
		Protected RequiredFieldValidator1 As System.Web.UI.WebControls.RequiredFieldValidator
		Protected radComboBoxItem1 As RadComboBoxItem
		Protected radComboBoxItem2 As RadComboBoxItem
		Protected WithEvents LinkButton1 As System.Web.UI.WebControls.LinkButton
		Protected WithEvents Linkbutton4 As System.Web.UI.WebControls.LinkButton
		Protected WithEvents Linkbutton3 As System.Web.UI.WebControls.LinkButton
		Protected WithEvents LinkButton2 As System.Web.UI.WebControls.LinkButton
	End Class 'DefaultVB
End Namespace
