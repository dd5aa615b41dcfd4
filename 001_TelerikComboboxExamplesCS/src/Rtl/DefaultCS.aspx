<%@ Page Language="C#" AutoEventWireup="false" Inherits="Telerik.ComboboxExamplesCS.Rtl.DefaultCS" %>
<!DOCTYPE html>
<html dir="rtl">
<head runat="server"><title>Right to left</title></head>
<body>
	<form id="Form1" runat="server">
		<radcb:RadComboBox ID="RadComboBox1" runat="server">
			<Items>
				<radcb:RadComboBoxItem Text="Cairo" Value="EG" />
				<radcb:RadComboBoxItem Text="Amman" Value="JO" />
				<radcb:RadComboBoxItem Text="Beirut" Value="LB" />
				<radcb:RadComboBoxItem Text="Tunis" Value="TN" />
			</Items>
		</radcb:RadComboBox>
	</form>
</body>
</html>
