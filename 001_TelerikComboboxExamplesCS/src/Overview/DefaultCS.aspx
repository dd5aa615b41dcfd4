<%@ Page Language="C#" AutoEventWireup="false" Inherits="Telerik.ComboboxExamplesCS.Overview.DefaultCS" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Overview</title></head>
<body>
	<form id="Form1" runat="server">
		<radcb:RadComboBox ID="RadComboBox1" runat="server">
			<Items>
				<radcb:RadComboBoxItem Text="Paris" Value="FR" />
				<radcb:RadComboBoxItem Text="Rome" Value="IT" />
				<radcb:RadComboBoxItem Text="Vienna" Value="AT" />
				<radcb:RadComboBoxItem Text="Lisbon" Value="PT" />
			</Items>
		</radcb:RadComboBox>
		<asp:Button ID="Button1" runat="server" Text="Submit" />
		<asp:Button ID="Button2" runat="server" Text="Post back" />
	</form>
</body>
</html>
