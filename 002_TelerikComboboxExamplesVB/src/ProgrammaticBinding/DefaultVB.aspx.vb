' Builds RadComboBox1's five items in code on the first request only. Each item gets an
' "ImagePath" custom attribute holding a short string. Postbacks skip this step, so the items are
' not added a second time.
Imports Telerik.WebControls

Namespace ProgrammaticBinding
    Public Class DefaultVB
        Inherits Telerik.QuickStart.XhtmlPage

        Private Sub LoadItems()
            ' The one variable is reused, but a new item is created before each Add. Without that,
            ' Attributes.Add would act on an item already in the list.
            Dim comboboxItem As New RadComboBoxItem("RadEditor")
            ' The attribute travels with the item as a name-value pair, apart from its text.
            comboboxItem.Attributes.Add("ImagePath", "e")
            RadComboBox1.Items.Add(comboboxItem)
            comboboxItem = New RadComboBoxItem("RadTreeView")
            comboboxItem.Attributes.Add("ImagePath", "t")
            RadComboBox1.Items.Add(comboboxItem)
            comboboxItem = New RadComboBoxItem("RadSpell")
            comboboxItem.Attributes.Add("ImagePath", "s")
            RadComboBox1.Items.Add(comboboxItem)
            comboboxItem = New RadComboBoxItem("RadMenu")
            comboboxItem.Attributes.Add("ImagePath", "m")
            RadComboBox1.Items.Add(comboboxItem)
            comboboxItem = New RadComboBoxItem("RadTabStrip")
            comboboxItem.Attributes.Add("ImagePath", "tab")
            RadComboBox1.Items.Add(comboboxItem)
        End Sub 'LoadItems 

        Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
            ' LoadItems appends to the list rather than replacing it, so calling it on postbacks
            ' too would add duplicate items.
            If Not Page.IsPostBack Then
                LoadItems()
            End If
        End Sub 'Page_Load


#Region " Web Form Designer Generated Code "

        'This call is required by the Web Form Designer.
        Private Sub InitializeComponent()

        End Sub

		Protected Overrides Sub OnInit(ByVal e As System.EventArgs)
			'CODEGEN: This method call is required by the Web Form Designer
			'Do not modify it using the code editor.
			InitializeComponent()
			MyBase.OnInit(e)
		End Sub

#End Region
		Protected RadComboBox1 As RadComboBox
    End Class 'DefaultVB
End Namespace
