Imports System.IO

Public Class LauncherTests

    <Fact>
    Public Sub ListsTheResultFilesOfTheDataFolder()
        FreshFolder()
        WriteFile("a.NL5", """a"",")
        WriteFile("b.nl5", """b"",")
        WriteFile("NL5.tmp", """t"",")
        Dim f As New Form1
        Raise(f, "Form1_VisibleChanged")
        Assert.Equal(New String() {"a.NL5", "b.nl5"}, f.ListBox1.Items.Cast(Of String).OrderBy(Function(s) s).ToArray())
        f.ListBox1.SelectedItem = "b.nl5"
        Assert.Equal("b", f.TextBox1.Text)
        CloseAll()
    End Sub

    <Fact>
    Public Sub ReadWithNothingChosenSaysFileNotFound()
        FreshFolder()
        Dim f As New Form1
        Raise(f, "Form1_VisibleChanged")
        Dim seen = WithDialogs(Sub() Raise(f, "Command2_Click"))
        Assert.Single(seen)
        Assert.Contains("ファイルが見つかりません。", seen(0))
        CloseAll()
    End Sub

End Class
