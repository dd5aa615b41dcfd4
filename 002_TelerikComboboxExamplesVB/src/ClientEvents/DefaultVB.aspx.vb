Imports Telerik.WebControls
Imports System.Data
Imports System.IO

Namespace ClientEvents
    Public Class DefaultVB
        Inherits Telerik.QuickStart.XhtmlPage

        Private dictionaryWords As New DataTable()

        ''' <summary>
        ''' Builds a one-column table of words and keeps it in the application cache under
        ''' "dictionaryWords", so the file is read only while the cache lacks it. Each line is
        ''' trimmed and only the part before the first colon is kept, so "apple:x" gives "apple".
        ''' </summary>
        Private Sub LoadData()
            Dim dictionaryFilePath As String = Server.MapPath("~/Combobox/Data/en-US.tdf")
            ' Only load the data if it is not present in the cache
            If Cache("dictionaryWords") Is Nothing Then
                Dim dataTable As New DataTable("words")
                dataTable.Columns.Add("word")
                Dim temp As String = String.Empty
                Dim objReader As StreamReader = File.OpenText(dictionaryFilePath)
                temp = objReader.ReadLine()
                Do Until temp Is Nothing
                    Dim line As String = temp.Trim()
                    Dim word As String = line.Split(":"c)(0)
                    dataTable.Rows.Add(New String() {word})
                    ' Reads the next line from the file.
                    temp = objReader.ReadLine()
                Loop
                objReader.Close()
                Cache("dictionaryWords") = dataTable
            End If
            ' The table is read back from the cache in both branches, so every request uses the
            ' same shared object.
            dictionaryWords = CType(Cache("dictionaryWords"), DataTable)
        End Sub 'LoadData 

        Private Sub RadComboBox1_ItemsRequested(ByVal o As System.Object, ByVal e As Telerik.WebControls.RadComboBoxItemsRequestedEventArgs) Handles RadComboBox1.ItemsRequested
            LoadData()

            ' The list is cleared so the response holds only this batch.
            RadComboBox1.Items.Clear()
            Dim text As String = e.Text
            ' Single quotes are doubled so typed text cannot end the filter's string literal, typed
            ' wildcards and brackets are bracketed to match literally, and the trailing "*" makes
            ' it a prefix match. For example, "o'b*" becomes 'o''b[*]*'.
            Dim words As DataRow() = dictionaryWords.[Select]("word LIKE '" + Replace(System.Text.RegularExpressions.Regex.Replace(text, "[\[\]*%]", "[$0]"), "'", "''") + "*'")

            ' e.NumberOfItems is how many items the client already has. With 20 loaded and 45
            ' matches, rows 20 to 39 are sent. The end is capped at the match count, so the loop
            ' does not run once the offset reaches it.
            Dim itemsPerRequest As Integer = 20
            Dim itemOffset As Integer = e.NumberOfItems
            Dim endOffset As Integer = itemOffset + itemsPerRequest
            If endOffset > words.Length Then
                endOffset = words.Length
            End If

            For i As Integer = itemOffset To endOffset - 1
                RadComboBox1.Items.Add(New RadComboBoxItem(words(i)("word").ToString()))
            Next

            ' The upper bound is endOffset, which is the number of items loaded so far, not the
            ' size of this batch.
            e.Message = [String].Format("Items <b>1</b>-<b>{0}</b> out of <b>{1}</b>", endOffset.ToString(), words.Length.ToString())
        End Sub 'RadComboBox1_ItemsRequested 

        Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
            If Not Page.IsPostBack Then
                LoadData()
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
        Protected WithEvents RadComboBox1 As RadComboBox
    End Class 'DefaultVB
End Namespace
