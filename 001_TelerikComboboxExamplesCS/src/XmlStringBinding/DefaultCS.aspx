<%@ Page Language="C#" AutoEventWireup="false" Inherits="Telerik.ComboboxExamplesCS.XmlStringBinding.DefaultCS" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Binding to an XML string</title></head>
<body>
	<form id="Form1" runat="server">
		<radcb:RadComboBox ID="RadComboBox1" runat="server" />
	</form>
</body>
</html>
