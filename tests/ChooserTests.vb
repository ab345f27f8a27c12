Imports System.IO

Public Class ChooserTests

    <Fact>
    Public Sub ListsTheResultFilesAndShowsTheComment()
        ' Starts from a folder holding only the default input, so the listing holds just the files
        ' written here.
        FreshFolder()
        WriteFile("a.NL5", """first"",")
        WriteFile("e.NL5", "")
        ' NL5.tmp must not be listed. The .nl5 file in the subfolder must not appear until its
        ' folder is chosen.
        WriteFile("NL5.tmp", """t"",")
        Dim other As String = Path.Combine(Education, "other")
        Directory.CreateDirectory(other)
        File.WriteAllText(Path.Combine(other, "c.nl5"), """third"",")
        Dim f As Form8 = My.Forms.Form8
        f.Visible = True
        Application.DoEvents()
        ' Sorted before comparing, because the test does not rely on the listing order.
        Assert.Equal(New String() {"a.NL5", "e.NL5"}, f.ListBox1.Items.Cast(Of String).OrderBy(Function(s) s).ToArray())
        ' An empty file is reported and closed again.
        Assert.Single(WithDialogs(Sub() f.ListBox1.SelectedItem = "e.NL5"))
        f.ListBox1.SelectedItem = "a.NL5"
        Assert.Equal("first", f.TextBox1.Text)
        ' Entering a folder that doesn't exist must raise exactly one dialog, which names the
        ' missing folder.
        Dim seen = WithDialogs(Sub()
                                   f.TextBox2.Text = Path.Combine(Education, "missing")
                                   Raise(f, "TextBox2_KeyPress", New KeyPressEventArgs(ChrW(13)))
                               End Sub)
        Assert.Contains("フォルダが見つかりません。", seen.Single())
        f.TextBox2.Text = other
        ' ChrW(13) is Enter. Because c.nl5 is then listed, the extension match ignores case.
        Raise(f, "TextBox2_KeyPress", New KeyPressEventArgs(ChrW(13)))
        Assert.Equal(New String() {"c.nl5"}, f.ListBox1.Items.Cast(Of String).ToArray())
        ' With no data folder the list is empty.
        CloseAll()
        ' Deleting the whole data folder checks that the chooser opens with nothing to list.
        Directory.Delete(Education, True)
        f = My.Forms.Form8
        f.Visible = True
        Assert.Empty(f.ListBox1.Items)
        CloseAll()
    End Sub

    <Fact>
    Public Sub ReadingAChosenResultOpensItOnTheResultsScreen()
        ' A second result, for a folder other than the data folder.
        Calculate(" .6")
        ' Keeps the result of a 0.6 µm core and the constants the results screen shows for it. The
        ' next calculation, with the default core, replaces NL5.tmp.
        Dim otherResult() As Byte = File.ReadAllBytes(Path.Combine(Education, "NL5.tmp")), otherConstants As String = My.Forms.Form3.Text1.Text
        Calculate()
        ' After the rename no NL5.tmp exists, so the later comparison proves that reading r.NL5
        ' wrote NL5.tmp again.
        File.Move(Path.Combine(Education, "NL5.tmp"), Path.Combine(Education, "r.NL5"))
        Dim f3 As Form3 = My.Forms.Form3
        f3.NlayRead.PerformClick()
        Dim f As Form8 = My.Forms.Form8
        Assert.True(f.Visible)
        f.ListBox1.SelectedItem = "r.NL5"
        Raise(f, "Command2_Click")
        ' Reading a result copies the chosen file's text into NL5.tmp.
        Assert.Equal(File.ReadAllText(Path.Combine(Education, "r.NL5")), File.ReadAllText(Path.Combine(Education, "NL5.tmp")))
        Assert.True(My.Forms.Form3.Visible)
        ' The results screen is a new instance, not the one whose menu started the read.
        Assert.NotSame(f3, My.Forms.Form3)
        ' A result in another folder, listed after Enter in the folder box, opens with its own constants.
        Directory.CreateDirectory(Path.Combine(Education, "other"))
        File.WriteAllBytes(Path.Combine(Education, "other", "o.NL5"), otherResult)
        My.Forms.Form3.NlayRead.PerformClick()
        f = My.Forms.Form8
        f.TextBox2.Text = Path.Combine(Education, "other")
        Raise(f, "TextBox2_KeyPress", New KeyPressEventArgs(ChrW(13)))
        f.ListBox1.SelectedItem = "o.NL5"
        Raise(f, "Command2_Click")
        ' Matching the 0.6 µm constants shows that the results came from o.NL5 and not from the
        ' default-core run.
        Assert.Equal(otherConstants, My.Forms.Form3.Text1.Text)
        CloseAll()
    End Sub

    <Fact>
    Public Sub ReadWithNothingChosenSaysFileNotFound()
        FreshFolder()
        WriteFile("a.NL5", """first"",")
        WriteFile("s.NL5", """short""")
        Dim f As Form8 = My.Forms.Form8
        f.Visible = True
        Application.DoEvents()
        ' Read with no selection must show exactly one file-not-found dialog.
        Dim seen = WithDialogs(Sub() f.Command2.PerformClick())
        Assert.Single(seen)
        Assert.Contains("ファイルが見つかりません。", seen(0))
        ' A file with no type field is reported too, and file 1 is closed again.
        For Each handler As String In {"Command2_Click", "ListBox1_DoubleClick"}
            f.ListBox1.SelectedItem = "s.NL5"
            Assert.Contains("ファイルが見つかりません。", WithDialogs(Sub() Raise(f, handler)).Single())
            f.ListBox1.SelectedItem = "a.NL5"
            Assert.Equal("first", f.TextBox1.Text)
        Next
        CloseAll()
    End Sub

End Class
