<%@ Page Language="C#" AutoEventWireup="false" Inherits="Telerik.ComboboxExamplesVB.ProgrammaticBinding.DefaultVB" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Programmatic binding</title></head>
<body>
	<form id="Form1" runat="server">
		<radcb:RadComboBox ID="RadComboBox1" runat="server" />
	</form>
</body>
</html>
