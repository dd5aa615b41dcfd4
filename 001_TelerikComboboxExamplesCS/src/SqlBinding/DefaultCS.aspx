<%@ Page Language="C#" AutoEventWireup="false" Inherits="Telerik.ComboboxExamplesCS.SqlBinding.DefaultCS" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Binding to a database</title></head>
<body>
	<form id="Form1" runat="server">
		<radcb:RadComboBox ID="RadComboBox1" runat="server" />
	</form>
</body>
</html>
