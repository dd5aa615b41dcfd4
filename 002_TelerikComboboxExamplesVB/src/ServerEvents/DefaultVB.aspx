<%@ Page Language="C#" AutoEventWireup="false" Inherits="Telerik.ComboboxExamplesVB.ServerEvents.DefaultVB" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Server events</title></head>
<body>
	<form id="Form1" runat="server">
		<radcb:RadComboBox ID="RadComboBox1" runat="server" AutoPostBack="true">
			<Items>
				<radcb:RadComboBoxItem Text="Oslo" Value="NO" Selected="true" />
				<radcb:RadComboBoxItem Text="Madrid" Value="ES" />
				<radcb:RadComboBoxItem Text="Athens" Value="GR" />
				<radcb:RadComboBoxItem Text="Dublin" Value="IE" />
			</Items>
		</radcb:RadComboBox>
		<asp:Label ID="Label1" runat="server" />
	</form>
</body>
</html>
