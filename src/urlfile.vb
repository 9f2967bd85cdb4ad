' Keeps a list of saved URLs and one home URL in two text files in the application's startup
' folder. saveurl appends a URL unless that exact line is already stored, and rdurl reloads every
' line into arurl. savehome overwrites the home file after the user confirms, and readhome loads
' its first line into homeurl. arurl and homeurl reflect the files only after rdurl or readhome
' has run.
Imports System.IO

Public Class urlfile
    ''' <summary>
    ''' Both names begin with a backslash because they are appended directly to
    ''' Application.StartupPath.
    ''' </summary>
    Const SAVE_URL As String = "\saveurl.txt"
    Const SAVE_HOME As String = "\savehome.txt"
    Dim _homeurl As String
    Dim _arurl As New List(Of String)

    Sub saveurl(ByVal urlst As String)
        ' OpenOrCreate makes the file, empty, on the first save.
        Dim sr As New StreamReader(New FileStream(Application.StartupPath & SAVE_URL, FileMode.OpenOrCreate, FileAccess.Read))
        Dim readurl As String

        readurl = sr.ReadLine

        While Not IsNothing(readurl)

            ' A matching line shows a message and returns without writing anything.
            If urlst = readurl Then
                MsgBox("このURLは既に保存されています。")
                sr.Close()
                Exit Sub
            End If
            readurl = sr.ReadLine
        End While

        sr.Close()

        ' The reader is closed before this append-mode writer opens the same file.
        Dim sw As New StreamWriter(Application.StartupPath & SAVE_URL, True)

        sw.WriteLine(urlst)

        sw.Close()

    End Sub
    Sub savehome(ByVal urltxt As String)
        Dim answer As MsgBoxResult = MsgBox("URLを保存しますか？", MsgBoxStyle.OkCancel)
        If answer = MsgBoxResult.Ok Then
            ' False overwrites the file, so it holds only the latest home URL.
            Dim sw As New StreamWriter(Application.StartupPath & SAVE_HOME, False)
            sw.WriteLine(urltxt)
            sw.Close()

            MsgBox("保存が完了しました。")
        End If

    End Sub
    Sub rdurl()
        ' Clearing first keeps repeated calls from piling up duplicates, and a missing file leaves
        ' the list empty.
        _arurl.Clear()
        If Not File.Exists(Application.StartupPath & SAVE_URL) Then
            Exit Sub
        End If
        Dim sr As New StreamReader(Application.StartupPath & SAVE_URL)

        Dim url As String

        url = sr.ReadLine()

        While Not IsNothing(url)
            _arurl.Add(url)

            url = sr.ReadLine

        End While

        sr.Close()

    End Sub
    ReadOnly Property arurl() As List(Of String)
        Get
            Return _arurl
        End Get
    End Property

    Sub readhome()
        If Not File.Exists(Application.StartupPath & SAVE_HOME) Then
            Exit Sub
        End If
        Dim sr As New StreamReader(Application.StartupPath & SAVE_HOME)

        ' Only the first line is read; a missing or empty file leaves homeurl as Nothing.
        _homeurl = sr.ReadLine

        sr.Close()
    End Sub
    ReadOnly Property homeurl() As String
        Get
            Return _homeurl
        End Get
    End Property


End Class
