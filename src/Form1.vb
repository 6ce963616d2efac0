' Loads a folder, video extensions, window position and player size from vbdou.ini, falling back
' to built-in defaults when the file is absent. On Button2 it searches the chosen folder tree for
' each extension and writes the matches as an ASX playlist. It then writes an HTML page that
' embeds that playlist, reads Form2's position from vbdou2.ini and shows an owned Form2 browsing
' that page.
Imports System.IO
Imports System.Text
Public Class Form1
    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        'ファイルの読み込みと閉じる
        Dim yomi As String = "fold=;kaku=wmv,avi;f1top=100;f1left=100;height=480;width=640"
        ' The six split results are indexed 0 to 5 directly, so an existing ini must hold all six
        ' fields in this order.
        If File.Exists("vbdou.ini") Then
            Dim fs As New StreamReader("vbdou.ini", System.Text.Encoding.GetEncoding("shift_jis"))
            yomi = fs.ReadToEnd
            fs.Close()
        End If
        'ファイルを分析
        ' Fields are read in the order Dispose writes them, split only at a ";" before the next key,
        ' so the folder may hold ";" and "=".
        Dim initemp() = System.Text.RegularExpressions.Regex.Split(yomi, ";(?=(?:kaku|f1top|f1left|height|width)=)")
        ' The limit of 2 keeps any later "=" in the path, so "fold=C:\a=b" gives "C:\a=b".
        Dim foldtemp() = initemp(0).Split(New Char() {"="c}, 2)
        ' The value stays comma-separated, for example "wmv,avi", and is split per extension only
        ' when the playlist is built.
        Dim kakutemp() = initemp(1).Split("=")
        Dim f1toptemp() = initemp(2).Split("=")
        Dim f1lefttemp() = initemp(3).Split("=")
        Dim heighttemp() = initemp(4).Split("=")
        Dim widthtemp() = initemp(5).Split("=")
        'デフォルトの位置を設置
        Label1.Text = foldtemp(1)
        TextBox1.Text = kakutemp(1)
        TextBox2.Text = heighttemp(1)
        TextBox3.Text = widthtemp(1)
        ' Manual placement is needed, or the stored Top and Left would be overridden by the
        ' default start position.
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Top = Integer.Parse(f1toptemp(1))
        Me.Left = Integer.Parse(f1lefttemp(1))
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim destination As New FolderBrowserDialog
        destination.Description = "動画フォルダの選択"
        destination.RootFolder = System.Environment.SpecialFolder.MyComputer
        destination.SelectedPath = Label1.Text
        destination.ShowNewFolderButton = False

        Dim result As DialogResult = destination.ShowDialog
        If result = System.Windows.Forms.DialogResult.OK Then
            Label1.Text = destination.SelectedPath
        End If
        destination.Dispose()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        'Asxファイルの書き込みと閉じる
        Dim fs As New StreamWriter("vbdou.asx", False, System.Text.Encoding.GetEncoding("shift-jis"))
        Dim s As String
        s = "<Asx Version = ""3.0"">" + vbLf
        fs.Write(s)
        ' The comparison runs as (Length = 3) = False, so a three-character folder such as "C:\"
        ' writes a playlist with no entries.
        If Label1.Text.Length = 3 = False Then
            For Each extension In TextBox1.Text.Split(",")
                Try
                    ' A subfolder that cannot be read is skipped; a folder that does not exist drops this
                    ' extension, and the Catch lets the next extension run.
                    For Each file As String In FindFiles(Label1.Text, "*." & extension)
                        s = "<entry>"
                        fs.Write(s)
                        ' An "&" is escaped so the href stays valid markup, turning "a&b.wmv" into
                        ' "a&amp;b.wmv".
                        s = "<Ref href = """ & file.Replace("&", "&amp;") & """/>"
                        fs.Write(s)
                        s = "</entry>" & vbLf
                        fs.Write(s)
                    Next
                Catch ex As Exception

                End Try
            Next

        End If
        s = "</Asx>" & vbLf
        fs.Write(s)
        fs.Close()
        'htmlファイルの書き込みと閉じる
        Dim fs2 As New StreamWriter("vbdou.html", False, System.Text.Encoding.GetEncoding("shift_jis"))
        Dim s2 As String
        s2 = "<html>"
        fs2.Write(s2)
        ' The embedded player refers to the playlist by a relative name, so the page and playlist
        ' must sit in the same directory.
        s2 = "<embed src=""vbdou.asx"" type=""application/x-mplayer2"" width=""100%"" height=""100%"" volume=""50"" autostart=""true"" showstatusbar = ""true"">"
        fs2.Write(s2)
        s2 = "</html>"
        fs2.Write(s2)
        fs2.Close()
        'Form2の読み込みと閉じる
        Dim yomi As String = "f2top=150;f2left=150"
        If File.Exists("vbdou2.ini") Then
            Dim fs3 As New StreamReader("vbdou2.ini", System.Text.Encoding.GetEncoding("shift_jis"))
            yomi = fs3.ReadToEnd
            fs3.Close()
        End If
        'ファイルを分析
        Dim initemp() = yomi.Split(";")
        Dim f2toptemp() = initemp(0).Split("=")
        Dim f2lefttemp() = initemp(1).Split("=")
        'Form2の起動
        Dim f2 As New Form2
        f2.Owner = Me
        f2.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        f2.Top = Integer.Parse(f2toptemp(1))
        f2.Left = Integer.Parse(f2lefttemp(1))
        ' A size that is not a number leaves the player's own size.
        Dim sizetemp As Integer
        If Integer.TryParse(TextBox3.Text, sizetemp) Then f2.Width = sizetemp
        If Integer.TryParse(TextBox2.Text, sizetemp) Then f2.Height = sizetemp

        ' The page was written relative to the current directory, so that directory gives the
        ' absolute path to navigate to.
        f2.WebBrowser1.Navigate(System.IO.Directory.GetCurrentDirectory + "\vbdou.html")
        f2.Show()

    End Sub

    ' The files under the folder and its subfolders; a subfolder that cannot be read is skipped.
    Private Function FindFiles(ByVal folder As String, ByVal pattern As String) As List(Of String)
        ' Errors from reading the top folder itself are not caught here and reach the caller.
        ' Matches in a folder come before those of its subfolders, which are searched depth-first.
        Dim found As New List(Of String)(Directory.GetFiles(folder, pattern))
        For Each subfolder As String In Directory.GetDirectories(folder)
            Try
                found.AddRange(FindFiles(subfolder, pattern))
            Catch ex As UnauthorizedAccessException

            End Try
        Next
        Return found
    End Function

    Private Sub ToolStripLabel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripLabel1.Click
        System.Diagnostics.Process.Start("http://help.example/online.html")
    End Sub
End Class
