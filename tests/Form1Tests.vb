' One class, so the tests take turns with the two files beside the test exe.
Public Class Form1Tests

    ''' <summary>
    ''' Both files are written before Form1 is built because its Load, run by Show, reads them; each
    ''' address is one line.
    ''' </summary>
    Private Function Start(ByVal urls As String, ByVal home As String) As Form1
        File.WriteAllText(Path.Combine(Application.StartupPath, "saveurl.txt"), urls)
        File.WriteAllText(Path.Combine(Application.StartupPath, "savehome.txt"), home)
        Dim f As New Form1
        f.Show()
        Return f
    End Function

    ' Runs action, answers each message box it opens with result, and counts the boxes.
    Private Function Answer(ByVal result As DialogResult, ByVal action As Action) As Integer
        Dim boxes As Integer = 0
        ' This Tick runs on the UI thread even while a modal box runs its own message loop, so it
        ' can answer a box the action is blocked on. The DialogResult check counts each box once,
        ' because an answered box no longer reads None.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               For Each box As Form In Application.OpenForms.Cast(Of Form).ToList
                                   If box.Modal AndAlso box.DialogResult = DialogResult.None Then box.DialogResult = result : boxes += 1
                               Next
                           End Sub
        t.Start()
        action()
        ' Disposing stops the timer, so it cannot answer boxes that later tests open.
        t.Dispose()
        Return boxes
    End Function

    Private Function Lines(ByVal name As String) As String()
        Return File.ReadAllLines(Path.Combine(Application.StartupPath, name))
    End Function

    Private Function Items(ByVal f As Form1) As String()
        ' Cast(Of String) expects every list item to be a string, as listup adds them.
        Return CType(f.Controls("ListBox1"), ListBox).Items.Cast(Of String).ToArray
    End Function

    Private Sub Click(ByVal f As Form1, ByVal name As String, ByVal text As String)
        ' The text is set first because the button handlers read TextBox1.Text when they run.
        f.Controls("TextBox1").Text = text
        CType(f.Controls(name), Button).PerformClick()
    End Sub

    <Fact>
    Public Sub StartListsBookmarksAndShowsHome()
        Using f = Start("http://a.example/" & vbLf & "http://b.example/" & vbLf, "http://home.example/" & vbLf)
            Assert.Equal({"http://a.example/", "http://b.example/"}, Items(f))
            Assert.Equal("http://home.example/", f.Controls("TextBox1").Text)
        End Using
        ' Neither file made yet: an empty list and address box.
        File.Delete(Path.Combine(Application.StartupPath, "saveurl.txt"))
        File.Delete(Path.Combine(Application.StartupPath, "savehome.txt"))
        ' Plain New and Show are used here, because Start would write both files again.
        Using f As New Form1
            f.Show()
            Assert.Empty(Items(f))
            Assert.Equal("", f.Controls("TextBox1").Text)
        End Using
    End Sub

    <Fact>
    Public Sub BookmarkAddsEachAddressOnce()
        Using f = Start("", "")
            ' The file Start wrote is removed, so the first two saves create and extend it and
            ' show no box.
            File.Delete(Path.Combine(Application.StartupPath, "saveurl.txt"))
            Assert.Equal(0, Answer(DialogResult.OK, Sub() Click(f, "Button1", "http://a.example/")))
            Assert.Equal(0, Answer(DialogResult.OK, Sub() Click(f, "Button1", "http://b.example/")))
            ' Saving a.example again opens one box and leaves the file as it was: two lines, in
            ' first-save order.
            Assert.Equal(1, Answer(DialogResult.OK, Sub() Click(f, "Button1", "http://a.example/")))
            Assert.Equal({"http://a.example/", "http://b.example/"}, Lines("saveurl.txt"))
            Assert.Equal({"http://a.example/", "http://b.example/"}, Items(f))
        End Using
    End Sub

    <Fact>
    Public Sub SetHomeSavesOnOkOnly()
        Using f = Start("", "http://old.example/" & vbLf)
            ' Answering OK gets two boxes and saves; answering Cancel stops after the first box
            ' and keeps the old home.
            Assert.Equal(2, Answer(DialogResult.OK, Sub() Click(f, "Button2", "http://new.example/")))
            Assert.Equal({"http://new.example/"}, Lines("savehome.txt"))
            Assert.Equal(1, Answer(DialogResult.Cancel, Sub() Click(f, "Button2", "http://other.example/")))
            Assert.Equal({"http://new.example/"}, Lines("savehome.txt"))
        End Using
    End Sub

    <Fact>
    Public Sub OpenButtonAndDoubleClickShowWebWindows()
        Using f = Start("http://a.example/" & vbLf, "")
            Click(f, "Button3", "http://b.example/")
            Dim list As ListBox = CType(f.Controls("ListBox1"), ListBox)
            list.SelectedIndex = 0
            ' OnDoubleClick is protected, so it is invoked by reflection to raise DoubleClick on
            ' the item selected at index 0.
            GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(list, {EventArgs.Empty})
            Dim webs = Application.OpenForms.OfType(Of Form3).ToList
            ' One window comes from Button3 and one from the double-click. Both are closed so they
            ' do not stay open into later tests.
            Assert.Equal(2, webs.Count)
            webs.ForEach(Sub(w) w.Close())
        End Using
    End Sub
End Class
