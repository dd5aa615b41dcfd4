<%@ Page Language="C#" AutoEventWireup="false" Inherits="Telerik.ComboboxExamplesCS.MultiLanguage.DefaultCS" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Multiple languages</title></head>
<body>
	<form id="Form1" runat="server">
		<asp:RadioButtonList ID="Language" runat="server" AutoPostBack="true">
			<asp:ListItem Text="English" Value="En" Selected="true" />
			<asp:ListItem Text="German" Value="De" />
			<asp:ListItem Text="French" Value="Fr" />
		</asp:RadioButtonList>
		<radcb:RadComboBox ID="RadComboBox1" runat="server" ContentFile="~/Combobox/Examples/Functionality/MultiLanguage/comboBoxEn.xml" />
	</form>
</body>
</html>
