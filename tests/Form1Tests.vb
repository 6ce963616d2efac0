' Form1 and Form2 read and write vbdou.ini, vbdou2.ini, vbdou.asx and vbdou.html in the current
' folder, so every test here runs in one class, one after another.
Public Class Form1Tests
    Implements IDisposable
    Private Shared ReadOnly sjis As System.Text.Encoding = System.Text.Encoding.GetEncoding("shift_jis")

    Public Sub New()
        WriteIni("fold=;kaku=wmv,avi;f1top=100;f1left=100;height=480;width=640")
    End Sub

    ' Disposing Form1 leaves the players it owns open; disposed later by their finalizers, they
    ' would write vbdou2.ini wherever the current folder is then.
    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().ToArray()
            f.Dispose()
        Next
    End Sub

    Private Shared Sub WriteIni(ByVal text As String, Optional ByVal name As String = "vbdou.ini")
        File.WriteAllText(name, text, sjis)
    End Sub

    Private Shared Function Play(ByVal folder As String, ByVal kaku As String, Optional ByVal width As String = "400") As Form1
        Dim f1 As New Form1()
        f1.Show()
        f1.Label1.Text = folder
        f1.TextBox1.Text = kaku
        f1.TextBox2.Text = "300"
        f1.TextBox3.Text = width
        f1.Button2.PerformClick()
        Return f1
    End Function

    Private Shared Function Entries() As String()
        Return File.ReadAllLines("vbdou.asx", sjis).Where(Function(l) l.StartsWith("<entry>")).ToArray()
    End Function

    <Fact>
    Public Sub StartShowsSavedSettings()
        WriteIni("fold=/videos/動画;kaku=wmv,mp4;f1top=123;f1left=45;height=360;width=480")
        Using f1 As New Form1()
            Assert.Equal("/videos/動画", f1.Label1.Text)
            Assert.Equal("wmv,mp4", f1.TextBox1.Text)
            Assert.Equal("360", f1.TextBox2.Text)
            Assert.Equal("480", f1.TextBox3.Text)
            Assert.Equal(123, f1.Top)
            Assert.Equal(45, f1.Left)
        End Using
        ' Without vbdou.ini the start shows the defaults.
        File.Delete("vbdou.ini")
        Using f1 As New Form1()
            Assert.Equal("wmv,avi", f1.TextBox1.Text)
            Assert.Equal(100, f1.Top)
        End Using
    End Sub

    <Fact>
    Public Sub CloseSavesAndNextStartRestores()
        Dim f1 As New Form1()
        f1.Show()
        f1.Label1.Text = "/tmp/ビデオ;a=b"
        f1.TextBox1.Text = "mpg"
        f1.TextBox2.Text = "200"
        f1.TextBox3.Text = "320"
        f1.Close()
        Assert.Equal("fold=/tmp/ビデオ;a=b;kaku=mpg;f1top=" & f1.Top & ";f1left=" & f1.Left & ";height=200;width=320",
                     File.ReadAllText("vbdou.ini", sjis))
        Using f2 As New Form1()
            Assert.Equal("/tmp/ビデオ;a=b", f2.Label1.Text)
            Assert.Equal("mpg", f2.TextBox1.Text)
            Assert.Equal("200", f2.TextBox2.Text)
            Assert.Equal("320", f2.TextBox3.Text)
        End Using
    End Sub

    <Fact>
    Public Sub PlayWritesPlaylistAndOpensPlayer()
        Dim folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Path.Combine(folder, "sub"))
        Dim wanted = {Path.Combine(folder, "a.wmv"), Path.Combine(folder, "sub", "b.avi"), Path.Combine(folder, "sub", "c.wmv")}
        For Each name In wanted.Concat({Path.Combine(folder, "d.txt")})
            File.WriteAllText(name, "")
        Next
        WriteIni("f2top=70;f2left=90", "vbdou2.ini")
        Using f1 = Play(folder, "wmv,avi")
            Assert.Equal(wanted.OrderBy(Function(n) n).Select(Function(n) "<entry><Ref href = """ & n & """/></entry>"),
                         Entries().OrderBy(Function(l) l))
            Assert.Contains("<embed src=""vbdou.asx""", File.ReadAllText("vbdou.html", sjis))
            Dim player = Assert.IsType(Of Form2)(Assert.Single(f1.OwnedForms))
            Assert.Equal(New System.Drawing.Rectangle(90, 70, 400, 300), player.Bounds)
        End Using
        Directory.Delete(folder, True)
    End Sub

    <Fact>
    Public Sub PlayRules()
        ' A folder that does not exist, no vbdou2.ini yet and a width that is not a number: the
        ' playlist is empty and the player still opens.
        File.Delete("vbdou2.ini")
        Using f1 = Play(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()), "wmv", "")
            Assert.Empty(Entries())
            Assert.Single(f1.OwnedForms)
        End Using
        ' A three-character path, as a drive root, is not scanned.
        Directory.CreateDirectory("abc")
        File.WriteAllText(Path.Combine("abc", "a.wmv"), "")
        Using f1 = Play("abc", "wmv")
            Assert.Empty(Entries())
        End Using
        Directory.Delete("abc", True)
    End Sub

    <Fact>
    Public Sub ClosingPlayerSavesItsPosition()
        Using f1 = Play(Path.GetTempPath(), "none")
            Dim player = f1.OwnedForms(0)
            player.Location = New System.Drawing.Point(33, 44)
            player.Close()
            Assert.Equal("f2top=44;f2left=33", File.ReadAllText("vbdou2.ini", sjis))
        End Using
    End Sub
End Class
