Imports Telerik.WebControls
Imports System.Data.OleDb
Imports System.IO

Namespace XmlStringBinding
	Public Class DefaultVB
		Inherits Telerik.QuickStart.XhtmlPage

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

		Private Sub BindComboBox()
			' The path is mapped from the application root, and the whole file is read into one
			' string before LoadXmlString parses it.
			Dim dataFilePath As String = "~/Combobox/Examples/Programming/XmlStringBinding/combobox.xml"
			Dim sr As New StreamReader(Server.MapPath(dataFilePath))
			RadComboBox1.LoadXmlString(sr.ReadToEnd())
			sr.Close()
		End Sub 'BindComboBox

		Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
			' Items are loaded only on the first request, so a postback does not read the file
			' again.
			If Not Page.IsPostBack Then
				BindComboBox()
			End If
		End Sub 'Page_Load 

		Protected RadComboBox1 As RadComboBox
		Protected DropDownList1 As System.Web.UI.WebControls.DropDownList
	End Class 'DefaultVB
End Namespace
