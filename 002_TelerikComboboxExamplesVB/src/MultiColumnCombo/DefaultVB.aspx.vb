' Binds Customers rows to a multi-column combo box, filtering by CompanyName prefix when the combo
' requests items as the user types. Page_Load loads the unfiltered list only on a first,
' non-callback request, and ItemsRequested reloads using the typed text. ItemDataBound sets each
' item's text to the company name, and Render rewrites alignment attributes in the final HTML.
Imports System
Imports System.Data
Imports System.Web.UI
Imports System.Web.UI.WebControls

Namespace MultiColumnCombo

	Partial Class DefaultVB
		Inherits Telerik.QuickStart.XhtmlPage
		Private Sub LoadCustomers(ByVal filter As String)
			Dim path As String = Me.Server.MapPath("~/Combobox/Data/NWind.mdb")
			Dim dbconnection As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & path)
			dbconnection.Open()

			Dim dataAdapter As OleDb.OleDbDataAdapter
			Dim dataTable As DataTable

			Dim commandText As String = "SELECT * from Customers"
			' An empty filter loads all rows; otherwise a positional parameter carries a prefix
			' pattern, so "Al" becomes "Al%" and matches names starting with Al.
			If filter <> String.Empty Then
				commandText &= " WHERE CompanyName LIKE ?"
			End If
			dataAdapter = New OleDb.OleDbDataAdapter(commandText, dbconnection)
			If filter <> String.Empty Then
				' OleDb binds parameters by position, so this name does not have to match the ?
				' placeholder.
				dataAdapter.SelectCommand.Parameters.AddWithValue("@filter", filter & "%")
			End If
			dataTable = New DataTable
			dataAdapter.Fill(dataTable)
			dbconnection.Close()

			Me.RadComboBox1.DataSource = dataTable
			Me.RadComboBox1.DataBind()
		End Sub

		Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
			If Not Page.IsPostBack And Not Me.RadComboBox1.IsCallBack Then
				LoadCustomers(String.Empty)
			End If
		End Sub

		Protected Overrides Sub Render(ByVal writer As HtmlTextWriter)

			' The page is rendered into a string first so its markup can be edited before reaching
			' the real writer. Only td tags that begin exactly with align="Center", "Right" or
			' "Left" get lowercased.
			Dim sw As New System.IO.StringWriter()
			Dim hw As New System.Web.UI.HtmlTextWriter(sw)
			MyBase.Render(hw)
			Dim html As String = sw.ToString()

			html = html.Replace("<td align=""Center""", "<td align=""center""")
			html = html.Replace("<td align=""Right""", "<td align=""right""")
			html = html.Replace("<td align=""Left""", "<td align=""left""")

			writer.Write(html)
		End Sub

#Region "Web Form Designer generated code"
		Protected Overrides Sub OnInit(ByVal e As EventArgs)
			'
			'CODEGEN: The Web Form Designer requires this call.
			'
			InitializeComponent()
			MyBase.OnInit(e)
		End Sub

		'NOTE: The following procedure is required by the Web Form Designer
		'Do not modify it using the code editor.
		Private Sub InitializeComponent()

		End Sub
#End Region

		Private Sub RadComboBox1_ItemsRequested(ByVal o As Object, ByVal e As Telerik.WebControls.RadComboBoxItemsRequestedEventArgs) Handles RadComboBox1.ItemsRequested
			LoadCustomers(e.Text)
		End Sub

		Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
			Me.Label1.Text = "You selected: <b>" & Me.Server.HtmlEncode(RadComboBox1.Text) & "</b>"
		End Sub

        Private Sub RadComboBox1_ItemDataBound(ByVal o As Object, ByVal e As Telerik.WebControls.RadComboBoxItemDataBoundEventArgs) Handles RadComboBox1.ItemDataBound
            ' Because the data source is a DataTable, each DataItem is a DataRowView, and its
            ' CompanyName becomes the item's text.
            e.Item.Text = DirectCast(e.Item.DataItem, DataRowView)("CompanyName").ToString()
        End Sub
    End Class
End Namespace
