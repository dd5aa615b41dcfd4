Imports Telerik.WebControls
Imports System.Data
Imports System.Data.OleDb

Namespace SqlBinding
    Public Class DefaultVB
        Inherits Telerik.QuickStart.XhtmlPage

        Private Sub BindComboBox()
            Dim dataFilePath As String = "~/Combobox/Examples/Programming/SqlBinding/combobox.mdb"
            ' The Jet provider opens the .mdb file at the mapped physical path.
            Dim connectionString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" + Server.MapPath(dataFilePath)

            Dim myOleDbConnection As New OleDbConnection(connectionString)
            myOleDbConnection.Open()
            Dim oleDbDataAdapter As New OleDbDataAdapter("SELECT * FROM Links", myOleDbConnection)
            Dim ds As New DataSet()
            ' Fill reads every row of Links into a new table inside the DataSet. The connection
            ' can then be closed before binding because the rows are already in memory.
            oleDbDataAdapter.Fill(ds)
            myOleDbConnection.Close()

            ' The Links table must have a column named Text, since each item's text is taken from
            ' it.
            RadComboBox1.DataTextField = "Text"
            RadComboBox1.DataSource = ds
            RadComboBox1.DataBind()
        End Sub 'BindComboBox


        Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
            ' Binding runs only on the first request.
            If Not Page.IsPostBack Then
                BindComboBox()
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
