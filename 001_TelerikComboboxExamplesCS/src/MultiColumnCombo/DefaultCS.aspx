<%@ Page Language="C#" AutoEventWireup="false" Inherits="Telerik.ComboboxExamplesCS.MultiColumnCombo.DefaultCS" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>MultiColumnCombo</title></head>
<body>
	<form id="Form1" runat="server">
		<radcb:RadComboBox ID="RadComboBox1" runat="server">
			<ItemTemplate>
				<table><tr>
					<td><%# Eval("CompanyName") %></td>
					<td><%# Eval("ContactName") %></td>
					<td><%# Eval("City") %></td>
				</tr></table>
			</ItemTemplate>
		</radcb:RadComboBox>
		<asp:Button ID="Button1" runat="server" Text="Submit" />
		<asp:Label ID="Label1" runat="server" />
	</form>
</body>
</html>
