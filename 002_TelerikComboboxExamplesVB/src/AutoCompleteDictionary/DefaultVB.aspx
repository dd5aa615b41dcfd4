<%@ Page Language="C#" AutoEventWireup="false" Inherits="Telerik.ComboboxExamplesVB.AutoCompleteDictionary.DefaultVB" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>AutoCompleteDictionary</title></head>
<body>
	<form id="Form1" runat="server">
		<radcb:RadComboBox ID="RadComboBox1" runat="server" />
		<asp:CheckBox ID="CheckBox1" runat="server" AutoPostBack="true" Text="Mark first match" />
	</form>
</body>
</html>
