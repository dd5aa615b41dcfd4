<%@ Page Language="C#" AutoEventWireup="false" Inherits="Telerik.ComboboxExamplesCS.WhatsNew.DefaultCS" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>WhatsNew</title></head>
<body>
	<form id="Form1" runat="server">
		<radcb:RadComboBox ID="RadComboBox1" runat="server">
			<Items>
				<radcb:RadComboBoxItem Text="Tea & Coffee" Value="1" />
				<radcb:RadComboBoxItem Text="Bakery" Value="2" />
				<radcb:RadComboBoxItem Text="Dairy" Value="3" />
			</Items>
		</radcb:RadComboBox>
		<radcb:RadComboBox ID="RadComboBox2" runat="server">
			<Items>
				<radcb:RadComboBoxItem Text="Small" Value="S" />
				<radcb:RadComboBoxItem Text="Medium" Value="M" />
				<radcb:RadComboBoxItem Text="Large" Value="L" />
			</Items>
		</radcb:RadComboBox>
		<radcb:RadComboBox ID="RadComboBox3" runat="server" DataTextField="CompanyName" />
		<radcb:RadComboBox ID="RadComboBox4" runat="server">
			<Items>
				<radcb:RadComboBoxItem Text="Pick a date" Selected="true" />
			</Items>
			<ItemTemplate>
				<asp:Calendar ID="Calendar1" runat="server" OnSelectionChanged="ToDateChanged" OnVisibleMonthChanged="ToMonthChanged" />
			</ItemTemplate>
		</radcb:RadComboBox>
		<asp:Button ID="Button1" runat="server" Text="Submit" />
		<asp:Label ID="Label1" runat="server" />
	</form>
</body>
</html>
