<%@ Page Language="C#" AutoEventWireup="false" Inherits="CompliantQsf.Combobox.Examples.Functionality.ComboInGrid.ComboStreamer" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>ComboStreamer</title></head>
<body>
	<form id="Form1" runat="server">
		<radcb:RadComboBox ID="RadComboBox1" runat="server" />
	</form>
</body>
</html>
