' Serves autocomplete for RadComboBox1 from the Customers table of an Access database file through
' OLE DB. Each ItemsRequested call runs a fresh prefix query on the typed text and replaces the
' item list. Every item shows the company name in lowercase and keeps the original name as its
' value. Button1 writes the current text and value into Label1, HTML-encoded, and CheckBox1
' switches MarkFirstMatch.
Imports Telerik.WebControls
Imports System.Data
Imports System.Data.OleDb

Namespace AutoCompleteSql
	Public Class DefaultVB
		Inherits Telerik.QuickStart.XhtmlPage
		Private Sub RadComboBox1_ItemsRequested(ByVal o As Object, ByVal e As RadComboBoxItemsRequestedEventArgs) Handles RadComboBox1.ItemsRequested
			' The combo is taken from the sender rather than the field, and its list is cleared so
			' each request replaces the earlier results.
			Dim combo As RadComboBox = CType(o, RadComboBox)
			combo.Items.Clear()

			Dim dataFilePath As String = Server.MapPath("~/Combobox/Data/NWind.mdb")
			Dim connectionString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + dataFilePath

			Dim connection As New OleDbConnection(connectionString)
			connection.Open()

			Dim text As String = e.Text

			' "?" is a positional placeholder. OLE DB binds parameters by order, so the name
			' "@CompanyName" does not have to match anything in the SQL. The typed text travels as
			' a parameter value rather than as part of the SQL string.
			Dim sql As String = "SELECT * from Customers WHERE CompanyName LIKE ?"

			Dim dataAdapter As New OleDbDataAdapter(sql, connection)
			' Appending "%" makes this a prefix match. For example, typing "ab" sends "ab%", which
			' matches every company name starting with "ab".
			dataAdapter.SelectCommand.Parameters.Add("@CompanyName", OleDbType.VarWChar).Value = text + "%"

			Dim dataTable As New DataTable()
			dataAdapter.Fill(dataTable)

			' Fill leaves open a connection that was already open when it was called, so it has to
			' be closed here.
			connection.Close()

			For Each item As DataRow In dataTable.Rows
				' Lowercasing changes only the displayed text. For example, "Abc Trading" is shown
				' as "abc trading", while its value stays "Abc Trading".
				Dim comboboxItem As New RadComboBoxItem(item("CompanyName").ToString().ToLower())
				comboboxItem.Value = item("CompanyName").ToString()
				combo.Items.Add(comboboxItem)
			Next

		End Sub 'RadComboBox1_ItemsRequested


		Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		End Sub 'Page_Load

		Protected Overrides Sub OnInit(ByVal e As System.EventArgs)
			'CODEGEN: This method call is required by the Web Form Designer
			'Do not modify it using the code editor.
			InitializeComponent()
			MyBase.OnInit(e)
		End Sub

		
#Region " Web Form Designer Generated Code "

		'This call is required by the Web Form Designer.
		Private Sub InitializeComponent()

		End Sub

#End Region


		Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
			' Both parts are HTML-encoded because Label1 renders its text as markup. An empty text
			' gets a fixed message instead.
			If RadComboBox1.Text <> [String].Empty Then
				Me.Label1.Text = "You selected text: <b>" + Server.HtmlEncode(RadComboBox1.Text) + "</b> and value : <b>" + Server.HtmlEncode(Me.RadComboBox1.Value) + "</b>"
			Else
				Me.Label1.Text = "ComboBox is empty"
			End If

		End Sub 'Button1_Click

		Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox1.CheckedChanged
			' MarkFirstMatch simply follows the checkbox state on each change.
			Me.RadComboBox1.MarkFirstMatch = CheckBox1.Checked
		End Sub 'CheckBox1_CheckedChanged

		Protected WithEvents RadComboBox1 As RadComboBox
		Protected WithEvents CheckBox1 As System.Web.UI.WebControls.CheckBox
		Protected Label1 As System.Web.UI.WebControls.Label
		Protected Checkbox2 As System.Web.UI.WebControls.CheckBox
		Protected WithEvents Button1 As System.Web.UI.WebControls.Button
	End Class 'DefaultVB
End Namespace
