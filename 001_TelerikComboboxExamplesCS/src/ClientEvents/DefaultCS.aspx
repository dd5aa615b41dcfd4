<%@ Page Language="C#" AutoEventWireup="false" Inherits="Telerik.ComboboxExamplesCS.ClientEvents.DefaultCS" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>ClientEvents</title></head>
<body>
	<form id="Form1" runat="server">
		<radcb:RadComboBox ID="RadComboBox1" runat="server" />
	</form>
</body>
</html>
