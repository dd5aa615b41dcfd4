<%@ Page Language="C#" AutoEventWireup="false" Inherits="Telerik.ComboboxExamplesCS.Sorting.DefaultCS" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Sorting</title></head>
<body>
	<form id="Form1" runat="server">
		<radcb:RadComboBox ID="RadComboBox1" runat="server" ContentFile="~/Combobox/Examples/Functionality/Sorting/combobox.xml" />
		<asp:RadioButtonList ID="SortOrder" runat="server" AutoPostBack="true" OnSelectedIndexChanged="SortOrderChanged">
			<asp:ListItem Text="Ascending" Value="Ascending" />
			<asp:ListItem Text="Descending" Value="Descending" />
			<asp:ListItem Text="None" Value="None" />
		</asp:RadioButtonList>
	</form>
</body>
</html>
