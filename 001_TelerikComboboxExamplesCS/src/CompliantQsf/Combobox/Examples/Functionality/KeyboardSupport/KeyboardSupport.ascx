<%@ Control Language="C#" AutoEventWireup="false" Inherits="CompliantQsf.Combobox.Examples.Functionality.KeyboardSupport.ComboBox" %>
<radcb:RadComboBox ID="RadComboBox1" runat="server">
	<Items>
		<radcb:RadComboBoxItem Text="Copy" Value="C" />
		<radcb:RadComboBoxItem Text="Cut" Value="X" />
		<radcb:RadComboBoxItem Text="Paste" Value="V" />
		<radcb:RadComboBoxItem Text="Undo" Value="Z" />
	</Items>
</radcb:RadComboBox>
