Namespace AutoCompleteClientSide

	Partial Public Class DefaultVB

		''' <summary>
		''' Button1 control.
		''' </summary>
		''' <remarks>
		''' Auto-generated field.
		''' To modify move field declaration from designer file to code-behind file.
		''' </remarks>
		Protected WithEvents Button1 As Global.System.Web.UI.WebControls.Button

		''' <summary>
		''' CheckBox1 control.
		''' </summary>
		''' <remarks>
		''' Auto-generated field.
		''' To modify move field declaration from designer file to code-behind file.
		''' </remarks>
		Protected WithEvents CheckBox1 As Global.System.Web.UI.WebControls.CheckBox

		''' <summary>
		''' RadComboBox1 control.
		''' </summary>
		''' <remarks>
		''' Auto-generated field.
		''' To modify move field declaration from designer file to code-behind file.
		''' </remarks>
		Protected RadComboBox1 As Global.Telerik.WebControls.RadComboBox

		''' <summary>
		''' Label1 control.
		''' </summary>
		''' <remarks>
		''' Auto-generated field.
		''' To modify move field declaration from designer file to code-behind file.
		''' </remarks>
		Protected Label1 As Global.System.Web.UI.WebControls.Label
	End Class
End Namespace
