<%@ Page Language="C#" AutoEventWireup="false" Inherits="Telerik.ComboboxExamplesVB.ComboInGrid.DefaultVB" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Combo in grid</title></head>
<body>
	<form id="Form1" runat="server">
		<asp:DataGrid ID="DataGrid1" runat="server" AutoGenerateColumns="false" AllowPaging="true" PageSize="10">
			<Columns>
				<asp:BoundColumn DataField="CustomerID" HeaderText="ID" ReadOnly="true" />
				<asp:TemplateColumn HeaderText="Company">
					<ItemTemplate><%# Eval("CompanyName") %></ItemTemplate>
					<EditItemTemplate>
						<radcb:RadComboBox ID="RadComboBox1" runat="server" DataSource='<%# LoadCompanyNames() %>' DataTextField="CompanyName" Text='<%# Eval("CompanyName") %>' />
					</EditItemTemplate>
				</asp:TemplateColumn>
				<asp:TemplateColumn HeaderText="Contact">
					<ItemTemplate><%# Eval("ContactName") %></ItemTemplate>
					<EditItemTemplate>
						<radcb:RadComboBox ID="RadComboBox2" runat="server" DataSource='<%# LoadContactNames() %>' DataTextField="ContactName" Text='<%# Eval("ContactName") %>' />
					</EditItemTemplate>
				</asp:TemplateColumn>
				<asp:EditCommandColumn EditText="Edit" UpdateText="Update" CancelText="Cancel" />
			</Columns>
		</asp:DataGrid>
	</form>
</body>
</html>
