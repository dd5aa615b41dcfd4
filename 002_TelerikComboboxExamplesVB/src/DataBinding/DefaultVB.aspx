<%@ Page Language="C#" AutoEventWireup="false" Inherits="Telerik.ComboboxExamplesVB.DataBinding.DefaultVB" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Data binding</title></head>
<body>
	<form id="Form1" runat="server">
		<radcb:RadComboBox ID="RadComboBox1" runat="server" />
		<radcb:RadComboBox ID="RadComboBox2" runat="server" />
		<radcb:RadComboBox ID="RadComboBox3" runat="server" />
		<radcb:RadComboBox ID="RadComboBox4" runat="server" />
	</form>
</body>
</html>
