Imports System.IO

Public Class ChooserTests

    <Fact>
    Public Sub ListsTheResultFilesAndShowsTheComment()
        FreshFolder()
        WriteFile("a.NL5", """first"",")
        WriteFile("NL5.tmp", """t"",")
        Dim other As String = Path.Combine(Education, "other")
        Directory.CreateDirectory(other)
        File.WriteAllText(Path.Combine(other, "c.nl5"), """third"",")
        Dim f As Form8 = My.Forms.Form8
        f.Visible = True
        Application.DoEvents()
        Assert.Equal(New String() {"a.NL5"}, f.ListBox1.Items.Cast(Of String).ToArray())
        f.ListBox1.SelectedIndex = 0
        Assert.Equal("first", f.TextBox1.Text)
        f.TextBox2.Text = other
        Raise(f, "TextBox2_KeyPress", New KeyPressEventArgs(ChrW(13)))
        Assert.Equal(New String() {"c.nl5"}, f.ListBox1.Items.Cast(Of String).ToArray())
        CloseAll()
    End Sub

    <Fact>
    Public Sub ReadingAChosenResultOpensItOnTheResultsScreen()
        Calculate()
        File.Move(Path.Combine(Education, "NL5.tmp"), Path.Combine(Education, "r.NL5"))
        Dim f3 As Form3 = My.Forms.Form3
        f3.NlayRead.PerformClick()
        Dim f As Form8 = My.Forms.Form8
        Assert.True(f.Visible)
        f.ListBox1.SelectedItem = "r.NL5"
        Raise(f, "Command2_Click")
        Assert.Equal(File.ReadAllText(Path.Combine(Education, "r.NL5")), File.ReadAllText(Path.Combine(Education, "NL5.tmp")))
        Assert.True(My.Forms.Form3.Visible)
        Assert.NotSame(f3, My.Forms.Form3)
        CloseAll()
    End Sub

    <Fact>
    Public Sub ReadWithNothingChosenSaysFileNotFound()
        FreshFolder()
        Dim f As Form8 = My.Forms.Form8
        f.Visible = True
        Application.DoEvents()
        Dim seen = WithDialogs(Sub() f.Command2.PerformClick())
        Assert.Single(seen)
        Assert.Contains("ファイルが見つかりません。", seen(0))
        CloseAll()
    End Sub

End Class
