Namespace ExpandEffects

	Partial Public Class DefaultVB

		''' <summary>
		''' ExpandEffects control.
		''' </summary>
		''' <remarks>
		''' Auto-generated field.
		''' To modify move field declaration from designer file to code-behind file.
		''' </remarks>
		Protected WithEvents ExpandEffects As Global.System.Web.UI.WebControls.DropDownList

		''' <summary>
		''' radComboBoxItem1 control.
		''' </summary>
		''' <remarks>
		''' Auto-generated field.
		''' To modify move field declaration from designer file to code-behind file.
		''' </remarks>
		Protected radComboBoxItem1 As Global.Telerik.WebControls.RadComboBoxItem

		''' <summary>
		''' radComboBoxItem2 control.
		''' </summary>
		''' <remarks>
		''' Auto-generated field.
		''' To modify move field declaration from designer file to code-behind file.
		''' </remarks>
		Protected radComboBoxItem2 As Global.Telerik.WebControls.RadComboBoxItem

		''' <summary>
		''' radComboBoxItem3 control.
		''' </summary>
		''' <remarks>
		''' Auto-generated field.
		''' To modify move field declaration from designer file to code-behind file.
		''' </remarks>
		Protected radComboBoxItem3 As Global.Telerik.WebControls.RadComboBoxItem

		''' <summary>
		''' radComboBoxItem4 control.
		''' </summary>
		''' <remarks>
		''' Auto-generated field.
		''' To modify move field declaration from designer file to code-behind file.
		''' </remarks>
		Protected radComboBoxItem4 As Global.Telerik.WebControls.RadComboBoxItem

		''' <summary>
		''' radComboBoxItem5 control.
		''' </summary>
		''' <remarks>
		''' Auto-generated field.
		''' To modify move field declaration from designer file to code-behind file.
		''' </remarks>
		Protected radComboBoxItem5 As Global.Telerik.WebControls.RadComboBoxItem

		''' <summary>
		''' radComboBoxItem6 control.
		''' </summary>
		''' <remarks>
		''' Auto-generated field.
		''' To modify move field declaration from designer file to code-behind file.
		''' </remarks>
		Protected radComboBoxItem6 As Global.Telerik.WebControls.RadComboBoxItem

		''' <summary>
		''' radComboBoxItem7 control.
		''' </summary>
		''' <remarks>
		''' Auto-generated field.
		''' To modify move field declaration from designer file to code-behind file.
		''' </remarks>
		Protected radComboBoxItem7 As Global.Telerik.WebControls.RadComboBoxItem

		''' <summary>
		''' radComboBoxItem8 control.
		''' </summary>
		''' <remarks>
		''' Auto-generated field.
		''' To modify move field declaration from designer file to code-behind file.
		''' </remarks>
		Protected radComboBoxItem8 As Global.Telerik.WebControls.RadComboBoxItem

		''' <summary>
		''' radComboBoxItem9 control.
		''' </summary>
		''' <remarks>
		''' Auto-generated field.
		''' To modify move field declaration from designer file to code-behind file.
		''' </remarks>
		Protected radComboBoxItem9 As Global.Telerik.WebControls.RadComboBoxItem

		''' <summary>
		''' radComboBoxItem10 control.
		''' </summary>
		''' <remarks>
		''' Auto-generated field.
		''' To modify move field declaration from designer file to code-behind file.
		''' </remarks>
		Protected radComboBoxItem10 As Global.Telerik.WebControls.RadComboBoxItem

		''' <summary>
		''' radComboBoxItem11 control.
		''' </summary>
		''' <remarks>
		''' Auto-generated field.
		''' To modify move field declaration from designer file to code-behind file.
		''' </remarks>
		Protected radComboBoxItem11 As Global.Telerik.WebControls.RadComboBoxItem

		''' <summary>
		''' radComboBoxItem12 control.
		''' </summary>
		''' <remarks>
		''' Auto-generated field.
		''' To modify move field declaration from designer file to code-behind file.
		''' </remarks>
		Protected radComboBoxItem12 As Global.Telerik.WebControls.RadComboBoxItem

		''' <summary>
		''' radComboBoxItem13 control.
		''' </summary>
		''' <remarks>
		''' Auto-generated field.
		''' To modify move field declaration from designer file to code-behind file.
		''' </remarks>
		Protected radComboBoxItem13 As Global.Telerik.WebControls.RadComboBoxItem

		''' <summary>
		''' radComboBoxItem14 control.
		''' </summary>
		''' <remarks>
		''' Auto-generated field.
		''' To modify move field declaration from designer file to code-behind file.
		''' </remarks>
		Protected radComboBoxItem14 As Global.Telerik.WebControls.RadComboBoxItem

		''' <summary>
		''' radComboBoxItem15 control.
		''' </summary>
		''' <remarks>
		''' Auto-generated field.
		''' To modify move field declaration from designer file to code-behind file.
		''' </remarks>
		Protected radComboBoxItem15 As Global.Telerik.WebControls.RadComboBoxItem

		''' <summary>
		''' radComboBoxItem16 control.
		''' </summary>
		''' <remarks>
		''' Auto-generated field.
		''' To modify move field declaration from designer file to code-behind file.
		''' </remarks>
		Protected radComboBoxItem16 As Global.Telerik.WebControls.RadComboBoxItem

		''' <summary>
		''' radComboBoxItem17 control.
		''' </summary>
		''' <remarks>
		''' Auto-generated field.
		''' To modify move field declaration from designer file to code-behind file.
		''' </remarks>
		Protected radComboBoxItem17 As Global.Telerik.WebControls.RadComboBoxItem

		''' <summary>
		''' radComboBoxItem18 control.
		''' </summary>
		''' <remarks>
		''' Auto-generated field.
		''' To modify move field declaration from designer file to code-behind file.
		''' </remarks>
		Protected radComboBoxItem18 As Global.Telerik.WebControls.RadComboBoxItem

		''' <summary>
		''' radComboBoxItem19 control.
		''' </summary>
		''' <remarks>
		''' Auto-generated field.
		''' To modify move field declaration from designer file to code-behind file.
		''' </remarks>
		Protected radComboBoxItem19 As Global.Telerik.WebControls.RadComboBoxItem

		''' <summary>
		''' radComboBoxItem20 control.
		''' </summary>
		''' <remarks>
		''' Auto-generated field.
		''' To modify move field declaration from designer file to code-behind file.
		''' </remarks>
		Protected radComboBoxItem20 As Global.Telerik.WebControls.RadComboBoxItem

		''' <summary>
		''' radComboBoxItem21 control.
		''' </summary>
		''' <remarks>
		''' Auto-generated field.
		''' To modify move field declaration from designer file to code-behind file.
		''' </remarks>
		Protected radComboBoxItem21 As Global.Telerik.WebControls.RadComboBoxItem

		''' <summary>
		''' RadComboBox1 control.
		''' </summary>
		''' <remarks>
		''' Auto-generated field.
		''' To modify move field declaration from designer file to code-behind file.
		''' </remarks>
		Protected RadComboBox1 As Global.Telerik.WebControls.RadComboBox
	End Class
End Namespace
