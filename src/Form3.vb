''' <summary>
''' Loads the URL passed to listurl into WebBrowser1 when the form is shown, so listurl must be
''' called first.
''' </summary>
Public Class Form3
    Dim _listurl As String

    Private Sub Form3_Shown() Handles MyBase.Shown
        WebBrowser1.Navigate(_listurl)
    End Sub
    Sub listurl(ByVal urlst As String)
        _listurl = urlst
    End Sub
End Class
