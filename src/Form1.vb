''' <summary>
''' Main window that loads the stored home address into the text box and fills the list from uf, one
''' urlfile shared by every handler. Button1 stores the typed address and re-lists; Button2 stores
''' it as home; Button3 and a list double-click each open a fresh Form3.
''' </summary>
Public Class Form1
    Dim uf As New urlfile

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        uf.readhome()
        TextBox1.Text = uf.homeurl
        listup()
    End Sub
    Sub listup()
        uf.rdurl()
        ' Clearing before AddRange makes each re-list after a save replace the items rather than
        ' append to them.
        ListBox1.Items.Clear()
        ListBox1.Items.AddRange(uf.arurl.ToArray)
    End Sub
    Sub openurl(ByVal url As String)
        ' A new Web window each time; listurl before Show.
        Dim web As New Form3
        web.listurl(url)
        web.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        uf.saveurl(TextBox1.Text)
        listup()
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        uf.savehome(TextBox1.Text)
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        openurl(TextBox1.Text)
    End Sub
    Private Sub ListBox1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        openurl(ListBox1.SelectedItem)
    End Sub
End Class
