' Fills a combo box with e-mail style entries built from the Customers table of an Access
' database, on the first request only. Users can switch typing of custom text on or off and echo
' the chosen value back. PopulateCombo runs from Page_Load, while the button and checkbox handlers
' act on the combo's current state.
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Drawing
Imports System.Web
Imports System.Web.SessionState
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace AutoCompleteClientSide

	Partial Public Class DefaultVB
		Inherits Telerik.QuickStart.XhtmlPage

		Private Sub PopulateCombo()
			Dim path As String = Me.Server.MapPath("~/Combobox/Data/NWind.mdb")
			Dim connection As OleDb.OleDbConnection = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & path)
			connection.Open()
			Dim da As OleDb.OleDbDataAdapter
			Dim dt As DataTable
			Dim cmd As String = "SELECT * FROM Customers ORDER BY ContactName"
			da = New OleDb.OleDbDataAdapter(cmd, connection)
			dt = New DataTable
			da.Fill(dt)
			connection.Close()

			'Fill combobox with customers listing
			Dim row As DataRow
			For Each row In dt.Rows
				Dim nameParts As String() = row("ContactName").ToString().ToLower().Split(" "c)
				Dim eMail As String = nameParts(0) & "@mail.example"
				Dim item As Telerik.WebControls.RadComboBoxItem = New Telerik.WebControls.RadComboBoxItem(eMail)
				RadComboBox1.Items.Add(item)
			Next row

		End Sub

		Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
			'Put user code to initialize the page here
			If Not Page.IsPostBack Then
				PopulateCombo()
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

		Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
			' The combo text is HTML-encoded because, when custom text is allowed, it can be
			' anything the user typed.
			Label1.Text = "You have selected the following email: " & Me.Server.HtmlEncode(RadComboBox1.Text)
		End Sub

		Private Sub CheckBox1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CheckBox1.CheckedChanged
			RadComboBox1.AllowCustomText = CheckBox1.Checked
		End Sub
	End Class
End Namespace
