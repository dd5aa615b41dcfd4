Imports Telerik.WebControls
Imports System.Data
Imports System.Collections

Namespace DataBinding
    Public Class DefaultVB
        Inherits Telerik.QuickStart.XhtmlPage
        ''' <summary>
        ''' No DataTextField is set because the list holds plain strings.
        ''' </summary>
        Private Sub BindToArrayList(ByVal combo As RadComboBox)
            Dim list As New ArrayList()
            list.Add("One")
            list.Add("Two")
            list.Add("Three")

            combo.DataSource = list
            combo.DataBind()
        End Sub 'BindToArrayList

        ''' <summary>
        ''' The array binds the same way as the ArrayList, with one item per string.
        ''' </summary>
        Private Sub BindToArray(ByVal combo As RadComboBox)
            Dim array() As String = {"One", "Two", "Three"}
            combo.DataSource = array
            combo.DataBind()
        End Sub 'BindToArray

        ''' <summary>
        ''' Item text comes from column "One" and value from column "Two". Each row repeats its word
        ''' in every column, so for the second row the text is "Two" and the value is "Two".
        ''' </summary>
        Private Sub BindToDataTable(ByVal combo As RadComboBox)
            ' Create a new DataTable and populate it with columns & rows:
            Dim data As New DataTable()

            data.Columns.Add("One")
            data.Columns.Add("Two")
            data.Columns.Add("Three")

            ' The string array fills the columns in order: the first element goes to "One", the
            ' second to "Two" and the third to "Three".
            data.Rows.Add(New String() {"One", "One", "One"})
            data.Rows.Add(New String() {"Two", "Two", "Two"})
            data.Rows.Add(New String() {"Three", "Three", "Three"})
            ' Bind the ComboBox to the DataTable
            combo.DataTextField = "One"
            combo.DataValueField = "Two"
            combo.DataSource = data
            combo.DataBind()
        End Sub 'BindToDataTable


        ''' <summary>
        ''' DataMember "Items" picks the table inside the DataSet. It must match the name given to
        ''' the DataTable, or no table is found to bind.
        ''' </summary>
        Private Sub BindToDataSet(ByVal combo As RadComboBox)
            ' Create and populate a DataSet with data:
            Dim data As New DataSet()

            ' Create a table and add it to the Tables collection
            Dim table As New DataTable("Items")
            data.Tables.Add(table)

            'create columns for the table and add it to this table's Columns collection
            table.Columns.Add("One")
            table.Columns.Add("Two")
            table.Columns.Add("Three")

            'create some rows and fill with data. All rows must have identical schema.
            'be sure to add them to the Rows collection
            table.Rows.Add(New String() {"One", "One", "One"})
            table.Rows.Add(New String() {"Two", "Two", "Two"})
            table.Rows.Add(New String() {"Three", "Three", "Three"})

            'bind the combo to the dataset
            combo.DataTextField = "One"
            ' Text and value both come from column "One", so each item's value equals its text.
            combo.DataValueField = "One"
            combo.DataMember = "Items"
            combo.DataSource = data
            combo.DataBind()

        End Sub 'BindToDataSet


        Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
            ' Each combo is bound once, on the first request, each from a different kind of
            ' source.
            If Not Page.IsPostBack Then
                BindToArray(RadComboBox1)
                BindToArrayList(RadComboBox2)
                BindToDataTable(RadComboBox3)
                BindToDataSet(RadComboBox4)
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
		Protected RadComboBox2 As RadComboBox
		Protected RadComboBox3 As RadComboBox
		Protected RadComboBox4 As RadComboBox
    End Class 'DefaultVB
End Namespace
