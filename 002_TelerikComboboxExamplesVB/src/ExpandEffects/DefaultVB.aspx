<%@ Page Language="C#" AutoEventWireup="false" Inherits="Telerik.ComboboxExamplesVB.ExpandEffects.DefaultVB" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Expand effects</title></head>
<body>
	<form id="Form1" runat="server">
		<asp:DropDownList ID="ExpandEffects" runat="server" AutoPostBack="true">
			<asp:ListItem>Barn</asp:ListItem>
			<asp:ListItem>Blinds</asp:ListItem>
			<asp:ListItem>Checkerboard</asp:ListItem>
			<asp:ListItem>Fade</asp:ListItem>
			<asp:ListItem>GradientWipe</asp:ListItem>
			<asp:ListItem>Inset</asp:ListItem>
			<asp:ListItem>Iris</asp:ListItem>
			<asp:ListItem>Pixelate</asp:ListItem>
			<asp:ListItem>RadialWipe</asp:ListItem>
			<asp:ListItem>RandomBars</asp:ListItem>
			<asp:ListItem>RandomDissolve</asp:ListItem>
			<asp:ListItem>Slide</asp:ListItem>
			<asp:ListItem>Spiral</asp:ListItem>
			<asp:ListItem>Stretch</asp:ListItem>
			<asp:ListItem>Strips</asp:ListItem>
			<asp:ListItem>Wheel</asp:ListItem>
			<asp:ListItem>ZigZag</asp:ListItem>
		</asp:DropDownList>
		<radcb:RadComboBox ID="RadComboBox1" runat="server">
			<Items>
				<radcb:RadComboBoxItem Text="Red" Value="R" />
				<radcb:RadComboBoxItem Text="Green" Value="G" />
				<radcb:RadComboBoxItem Text="Blue" Value="B" />
				<radcb:RadComboBoxItem Text="Yellow" Value="Y" />
			</Items>
		</radcb:RadComboBox>
	</form>
</body>
</html>
