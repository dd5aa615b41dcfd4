<%@ Page Language="C#" AutoEventWireup="false" Inherits="Telerik.ComboboxExamplesVB.AddRemoveDisable.DefaultVB" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Add, remove and disable items</title></head>
<body>
	<form id="Form1" runat="server">
		<radcb:RadComboBox ID="RadComboBox1" runat="server" />
		<asp:LinkButton ID="LinkButton1" runat="server" Text="Disable" CausesValidation="false" />
		<asp:LinkButton ID="LinkButton2" runat="server" Text="Remove" CausesValidation="false" />
		<asp:TextBox ID="TextBox1" runat="server" />
		<asp:RequiredFieldValidator ID="RequiredFieldValidator1" runat="server" ControlToValidate="TextBox1" ErrorMessage="Enter the text of the new item" />
		<asp:LinkButton ID="Linkbutton3" runat="server" Text="Add" />
		<asp:LinkButton ID="Linkbutton4" runat="server" Text="Enable all" CausesValidation="false" />
	</form>
</body>
</html>
