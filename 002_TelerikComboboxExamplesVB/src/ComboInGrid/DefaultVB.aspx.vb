' Shows Customers in a paged, editable DataGrid whose edit row uses two combo boxes, all fed from
' one DataTable kept in the application Cache. GetCachedCustomers loads that table from the Access
' file on a cache miss. Each grid command sets EditItemIndex or CurrentPageIndex and then calls
' BindGrid. Updates change only the cached table and lock it while writing, and BindGrid locks the
' same instance while binding.
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Drawing
Imports System.Web
Imports System.Web.SessionState
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace ComboInGrid

	Partial Public Class DefaultVB
		Inherits Telerik.QuickStart.XhtmlPage

		Private Function GetCachedCustomers() As DataTable
			' The Cache is shared by all requests, so the table returned here is the same instance
			' that other requests read and edit.
			Dim customers As DataTable = DirectCast(Cache("Customers"), DataTable)
			If customers Is Nothing Then
				customers = New DataTable()

				Dim path As String = Me.Server.MapPath("~/Combobox/Data/NWind.mdb")
				Dim dbconnection As New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & path)
				dbconnection.Open()

				Dim adapter As New OleDb.OleDbDataAdapter("SELECT * From Customers", dbconnection)
				adapter.Fill(customers)
				dbconnection.Close()

				' Save for future caching
				Cache("Customers") = customers
			End If
			Return customers
		End Function

		Private Sub BindGrid()
			DataGrid1.DataSource = GetCachedCustomers()
			' The shared table is locked while it is read, as an update in another request locks
			' it while it writes.
			SyncLock DataGrid1.DataSource
				DataGrid1.DataBind()
			End SyncLock
		End Sub

		Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
			'Put user code to initialize the page here
			If Not Page.IsPostBack Then
				BindGrid()
			End If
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

		''' <summary>
		''' Both loaders return the full cached table, not just one column of it.
		''' </summary>
		Public Function LoadCompanyNames() As DataTable
			Return GetCachedCustomers()
		End Function

		Public Function LoadContactNames() As DataTable
			Return GetCachedCustomers()
		End Function

		Public Sub UpdateDataBaseEntry(ByVal id As String, ByVal companyName As String, ByVal contactName As String)

			Dim customers As DataTable = GetCachedCustomers()

			SyncLock customers
				' Only the first matching row is edited; if no CustomerID matches, rows is empty
				' and rows(0) raises an exception.
				Dim rows() As DataRow = customers.Select(String.Format("CustomerID='{0}'", id))
				rows(0)("CompanyName") = companyName
				rows(0)("ContactName") = contactName
			End SyncLock

			' Save edits to the cached copy
			Cache("Customers") = customers

			' Refresh grid
			BindGrid()
		End Sub

		Private Sub DataGrid1_EditCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.DataGridCommandEventArgs) Handles DataGrid1.EditCommand
			' ItemIndex counts rows within the current page, which is the same basis EditItemIndex
			' uses.
			DataGrid1.EditItemIndex = e.Item.ItemIndex
			BindGrid()
		End Sub

		Private Sub DataGrid1_CancelCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.DataGridCommandEventArgs) Handles DataGrid1.CancelCommand
			' Setting -1 takes the grid out of edit mode, so the rebind renders every row
			' read-only.
			DataGrid1.EditItemIndex = -1
			BindGrid()
		End Sub

		Private Sub DataGrid1_UpdateCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.DataGridCommandEventArgs) Handles DataGrid1.UpdateCommand
			Dim companyCombo As Telerik.WebControls.RadComboBox = CType(e.Item.FindControl("RadComboBox1"), Telerik.WebControls.RadComboBox)
			Dim contactCombo As Telerik.WebControls.RadComboBox = CType(e.Item.FindControl("RadComboBox2"), Telerik.WebControls.RadComboBox)
			' The first cell supplies the CustomerID key, and the new values are whatever text
			' each combo holds at postback.
			UpdateDataBaseEntry(e.Item.Cells(0).Text, companyCombo.Text, contactCombo.Text)
			DataGrid1.EditItemIndex = -1
			BindGrid()
		End Sub

		Private Sub DataGrid1_PageIndexChanged(ByVal source As Object, ByVal e As System.Web.UI.WebControls.DataGridPageChangedEventArgs) Handles DataGrid1.PageIndexChanged
			' Edit mode is cleared so that the edited index does not land on a different row of
			' the new page.
			DataGrid1.EditItemIndex = -1
			DataGrid1.CurrentPageIndex = e.NewPageIndex
			BindGrid()
		End Sub
	End Class
End Namespace
