<%@ Page Language="C#" AutoEventWireup="false" Inherits="Telerik.ComboboxExamplesCS.Validation.DefaultCS" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Validation</title></head>
<body>
	<form id="Form1" runat="server">
		<radcb:RadComboBox ID="RadComboBox1" runat="server">
			<Items>
				<radcb:RadComboBoxItem Text="- Choose a city -" Value="" Selected="true" />
				<radcb:RadComboBoxItem Text="Oslo" Value="OSL" />
				<radcb:RadComboBoxItem Text="Bergen" Value="BGO" />
				<radcb:RadComboBoxItem Text="Tromso" Value="TOS" />
			</Items>
		</radcb:RadComboBox>
		<asp:CompareValidator ID="Comparevalidator1" runat="server" ControlToValidate="RadComboBox1" Operator="NotEqual" ValueToCompare="- Choose a city -" ErrorMessage="Please choose a city" />
		<asp:Button ID="Button1" runat="server" Text="Submit" />
	</form>
</body>
</html>
