<%@ Page Language="C#" AutoEventWireup="false" Inherits="Telerik.ComboboxExamplesCS.MultipleComboBoxes.DefaultCS" %>
<!DOCTYPE html>
<html>
<head runat="server"><title>MultipleComboBoxes</title></head>
<body>
	<form id="Form1" runat="server">
		<radcb:RadComboBox ID="RadComboBox1" runat="server" />
		<radcb:RadComboBox ID="RadComboBox2" runat="server" />
		<radcb:RadComboBox ID="RadComboBox3" runat="server" />
		<script>
			function requestOnChoose(from, to) {
				document.addEventListener("change", function (e) {
					var radio = e.target;
					if (radio.name != from + "_Index") return;
					document.getElementById(to).value = radio.closest("li").getAttribute("data-value");
					__doPostBack(to, "ItemsRequested:0");
				});
			}
			requestOnChoose("RadComboBox1", "RadComboBox2");
			requestOnChoose("RadComboBox2", "RadComboBox3");
		</script>
	</form>
</body>
</html>
