<%@ Page Language="C#" AutoEventWireup="false" Inherits="Telerik.ComboboxExamplesCS.KeyboardSupport.DefaultCS" %>
<%@ Register TagPrefix="qsf" TagName="ComboBox" Src="~/CompliantQsf/Combobox/Examples/Functionality/KeyboardSupport/KeyboardSupport.ascx" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Keyboard support</title></head>
<body>
	<form id="Form1" runat="server">
		<radcb:RadComboBox ID="RadComboBox1" runat="server">
			<Items>
				<radcb:RadComboBoxItem Text="Apple" Value="1" />
				<radcb:RadComboBoxItem Text="Banana" Value="2" />
				<radcb:RadComboBoxItem Text="Cherry" Value="3" />
				<radcb:RadComboBoxItem Text="Damson" Value="4" />
			</Items>
		</radcb:RadComboBox>
		<asp:Button ID="Button1" runat="server" Text="Submit" />
		<asp:Button ID="Button2" runat="server" Text="Reset" />
		<qsf:ComboBox ID="ComboBox1" runat="server" />
	</form>
</body>
</html>
