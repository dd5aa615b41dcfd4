<%@ Page Language="C#" AutoEventWireup="false" Inherits="Telerik.ComboboxExamplesCS.Templates.DefaultCS" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Templates</title></head>
<body>
	<form id="Form1" runat="server">
		<radcb:RadComboBox ID="RadComboBox1" runat="server">
			<Items>
				<radcb:RadComboBoxItem Text="From date" Selected="true" />
			</Items>
			<ItemTemplate>
				<asp:Calendar ID="Calendar1" runat="server" OnSelectionChanged="FromDateChanged" OnVisibleMonthChanged="FromMonthChanged" />
			</ItemTemplate>
		</radcb:RadComboBox>
		<radcb:RadComboBox ID="RadComboBox2" runat="server">
			<Items>
				<radcb:RadComboBoxItem Text="To date" Selected="true" />
			</Items>
			<ItemTemplate>
				<asp:Calendar ID="Calendar2" runat="server" OnSelectionChanged="ToDateChanged" OnVisibleMonthChanged="ToMonthChanged" />
			</ItemTemplate>
		</radcb:RadComboBox>
		<radcb:RadComboBox ID="RadComboBox3" runat="server">
			<Items>
				<radcb:RadComboBoxItem Text="Supervisor" Selected="true" />
			</Items>
			<ItemTemplate>
				<asp:DataGrid ID="SupervisorGrid" runat="server" />
			</ItemTemplate>
		</radcb:RadComboBox>
	</form>
</body>
</html>
