Imports System
Imports System.ComponentModel
Imports System.Drawing
Imports System.Web
Imports System.Web.SessionState
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace KeyboardSupport

	Partial Public Class DefaultVB
		Inherits Telerik.QuickStart.XhtmlPage

		Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
			'Put user code to initialize the page here
		End Sub

#Region "Web Form Designer generated code"
		''' <summary>
		''' InitializeComponent runs before MyBase.OnInit so anything it wires up is in place before
		''' the base Init handling runs.
		''' </summary>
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

	End Class

End Namespace
