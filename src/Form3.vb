Public Class Form3
    Dim _listurl As String

    Private Sub fom() Handles MyBase.Shown
        ' Shown fires once, so listurl must be called before showing.
        WebBrowser1.Navigate(_listurl)
    End Sub
    Sub listurl(ByVal urst As String)
        _listurl = urst
    End Sub
End Class
