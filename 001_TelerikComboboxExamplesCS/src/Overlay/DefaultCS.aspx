<%@ Page Language="C#" AutoEventWireup="false" Inherits="Telerik.ComboboxExamplesCS.Overlay.DefaultCS" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>Overlay</title></head>
<body>
	<form id="Form1" runat="server">
		<radcb:RadComboBox ID="RadComboBox1" runat="server">
			<Items>
				<radcb:RadComboBoxItem Text="Oak" Value="oak" />
				<radcb:RadComboBoxItem Text="Birch" Value="birch" />
				<radcb:RadComboBoxItem Text="Maple" Value="maple" />
				<radcb:RadComboBoxItem Text="Willow" Value="willow" />
			</Items>
		</radcb:RadComboBox>
	</form>
</body>
</html>
