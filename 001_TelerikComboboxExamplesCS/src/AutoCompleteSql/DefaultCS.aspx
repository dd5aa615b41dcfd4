<%@ Page Language="C#" AutoEventWireup="false" Inherits="Telerik.ComboboxExamplesCS.AutoCompleteSql.DefaultCS" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>AutoCompleteSql</title></head>
<body>
	<form id="Form1" runat="server">
		<radcb:RadComboBox ID="RadComboBox1" runat="server" />
		<asp:CheckBox ID="CheckBox1" runat="server" AutoPostBack="true" Text="Mark first match" />
		<asp:Button ID="Button1" runat="server" Text="Submit" />
		<asp:Label ID="Label1" runat="server" />
	</form>
</body>
</html>
