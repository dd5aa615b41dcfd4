<%@ Page Language="C#" AutoEventWireup="false" Inherits="Telerik.ComboboxExamplesVB.CustomAttributes.DefaultVB" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Custom attributes</title></head>
<body>
	<form id="Form1" runat="server">
		<radcb:RadComboBox ID="RadComboBox1" runat="server">
			<Items>
				<radcb:RadComboBoxItem Text="Editor" ImagePath="editor.gif" />
				<radcb:RadComboBoxItem Text="Tree view" ImagePath="tree.gif" />
				<radcb:RadComboBoxItem Text="Menu" ImagePath="menu.gif" />
				<radcb:RadComboBoxItem Text="Tab strip" ImagePath="tabstrip.gif" />
			</Items>
		</radcb:RadComboBox>
		<asp:Button ID="Button1" runat="server" Text="Show picture" />
		<asp:Label ID="Label1" runat="server" />
		<img id="Image1" runat="server" />
	</form>
</body>
</html>
