Namespace KeyboardSupport

	Partial Public Class DefaultVB
        Protected Button1 As Global.System.Web.UI.WebControls.Button
        Protected Button2 As Global.System.Web.UI.WebControls.Button
        Protected RadComboBox1 As Global.Telerik.WebControls.RadComboBox
	End Class
End Namespace
