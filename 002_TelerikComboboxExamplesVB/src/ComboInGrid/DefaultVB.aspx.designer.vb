Namespace ComboInGrid

	Partial Public Class DefaultVB

		''' <summary>
		''' DataGrid1 control.
		''' </summary>
		''' <remarks>
		''' Auto-generated field.
		''' To modify move field declaration from designer file to code-behind file.
		''' </remarks>
		Protected WithEvents DataGrid1 As Global.System.Web.UI.WebControls.DataGrid

		''' <summary>
		''' RadComboBox1 control.
		''' </summary>
		''' <remarks>
		''' Auto-generated field.
		''' To modify move field declaration from designer file to code-behind file.
		''' </remarks>
		Protected RadComboBox1 As Global.Telerik.WebControls.RadComboBox

		''' <summary>
		''' RadComboBox2 control.
		''' </summary>
		''' <remarks>
		''' Auto-generated field.
		''' To modify move field declaration from designer file to code-behind file.
		''' </remarks>
		Protected RadComboBox2 As Global.Telerik.WebControls.RadComboBox
	End Class
End Namespace
