<%@ Page Language="C#" AutoEventWireup="false" Inherits="Telerik.ComboboxExamplesCS.Skinning.DefaultCS" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Skinning</title></head>
<body>
	<form id="Form1" runat="server">
		<radcb:RadComboBox ID="RadComboBox1" runat="server">
			<Items>
				<radcb:RadComboBoxItem Text="Inbox" Value="inbox" />
				<radcb:RadComboBoxItem Text="Drafts" Value="drafts" />
				<radcb:RadComboBoxItem Text="Sent" Value="sent" />
				<radcb:RadComboBoxItem Text="Archive" Value="archive" />
			</Items>
		</radcb:RadComboBox>
		<asp:RadioButtonList ID="RadioButtonList1" runat="server" AutoPostBack="true" DataTextField="Name" DataValueField="Name" />
	</form>
</body>
</html>
