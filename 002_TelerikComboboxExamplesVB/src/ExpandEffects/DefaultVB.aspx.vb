' Changes the drop-down expand animation of RadComboBox1 whenever another entry is chosen in the
' ExpandEffects list. The handler maps the selected item's display text to a
' RadComboBoxExpandEffect value and assigns it, while Page_Load does nothing.
Imports System
Imports System.ComponentModel
Imports System.Drawing
Imports System.Web
Imports System.Web.SessionState
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Namespace ExpandEffects

	Partial Public Class DefaultVB
		Inherits Telerik.QuickStart.XhtmlPage

		Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
			'Put user code to initialize the page here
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

		Private Sub ExpandEffects_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExpandEffects.SelectedIndexChanged
			' The effect starts as -1 cast to the enum and keeps that value if the selected text
			' matches no case below, so the assignment at the end always runs.
			Dim effect As Telerik.WebControls.RadComboBoxExpandEffect = CType(-1, Telerik.WebControls.RadComboBoxExpandEffect)

			Dim selectedItemText As String = ExpandEffects.SelectedItem.Text

			' Matching uses the visible item text rather than an item value, so renaming an entry
			' in the list means changing its case here too, or the -1 default is applied instead.
			Select Case selectedItemText
				Case "Barn" : effect = Telerik.WebControls.RadComboBoxExpandEffect.Barn
				Case "Blinds" : effect = Telerik.WebControls.RadComboBoxExpandEffect.Blinds
				Case "Checkerboard" : effect = Telerik.WebControls.RadComboBoxExpandEffect.CheckerBoard
				Case "Fade" : effect = Telerik.WebControls.RadComboBoxExpandEffect.Fade
				Case "GradientWipe" : effect = Telerik.WebControls.RadComboBoxExpandEffect.GradientWipe
				Case "Inset" : effect = Telerik.WebControls.RadComboBoxExpandEffect.Inset
				Case "Iris" : effect = Telerik.WebControls.RadComboBoxExpandEffect.Iris
				Case "Pixelate" : effect = Telerik.WebControls.RadComboBoxExpandEffect.Pixelate
				Case "RadialWipe" : effect = Telerik.WebControls.RadComboBoxExpandEffect.RadialWipe
				Case "RandomBars" : effect = Telerik.WebControls.RadComboBoxExpandEffect.RandomBars
				Case "RandomDissolve" : effect = Telerik.WebControls.RadComboBoxExpandEffect.RandomDissolve
				Case "Slide" : effect = Telerik.WebControls.RadComboBoxExpandEffect.Slide
				Case "Spiral" : effect = Telerik.WebControls.RadComboBoxExpandEffect.Spiral
				Case "Stretch" : effect = Telerik.WebControls.RadComboBoxExpandEffect.Stretch
				Case "Strips" : effect = Telerik.WebControls.RadComboBoxExpandEffect.Strips
				Case "Wheel" : effect = Telerik.WebControls.RadComboBoxExpandEffect.Wheel
				Case "ZigZag" : effect = Telerik.WebControls.RadComboBoxExpandEffect.ZigZag
			End Select

			' The effect is set on the server during this postback and applies to the page
			' rendered in response.
			RadComboBox1.ExpandEffect = effect
		End Sub
	End Class
End Namespace
