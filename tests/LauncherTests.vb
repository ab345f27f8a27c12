Imports System.IO

Public Class LauncherTests

    ''' <summary>
    ''' The test expects the .NL5 extension to match in any letter case, so a.NL5 and b.nl5 are
    ''' listed while NL5.tmp is left out.
    ''' </summary>
    <Fact>
    Public Sub ListsTheResultFilesOfTheDataFolder()
        FreshFolder()
        WriteFile("a.NL5", """a"",")
        WriteFile("b.nl5", """b"",")
        WriteFile("NL5.tmp", """t"",")
        Dim f As New Form1
        ' The list is only checked after the visibility handler has run, because that is the point
        ' at which the launcher is expected to have filled it.
        Raise(f, "Form1_VisibleChanged")
        ' The items are sorted before they are compared, so the test does not depend on the order
        ' the folder listing returns.
        Assert.Equal(New String() {"a.NL5", "b.nl5"}, f.ListBox1.Items.Cast(Of String).OrderBy(Function(s) s).ToArray())
        f.ListBox1.SelectedItem = "b.nl5"
        ' Choosing b.nl5 is expected to put the file's first quoted field in TextBox1: the content
        ' "b", yields b without its quotes.
        Assert.Equal("b", f.TextBox1.Text)
        CloseAll()
    End Sub

    <Fact>
    Public Sub ReadWithNothingChosenSaysFileNotFound()
        FreshFolder()
        Dim f As New Form1
        Raise(f, "Form1_VisibleChanged")
        ' WithDialogs returns the text of each dialog raised inside the call, so a single entry
        ' means the read shows exactly one message.
        Dim seen = WithDialogs(Sub() Raise(f, "Command2_Click"))
        Assert.Single(seen)
        Assert.Contains("ファイルが見つかりません。", seen(0))
        CloseAll()
    End Sub

    <Fact>
    Public Sub EnterInTheFolderBoxListsThatFolder()
        FreshFolder()
        Dim other As String = Path.Combine(Education, "other")
        Directory.CreateDirectory(other)
        File.WriteAllText(Path.Combine(other, "c.NL5"), """c"",")
        Dim f As New Form1
        f.TextBox2.Text = other
        ' ChrW(13) is the carriage return that the Enter key produces, which is what makes the
        ' folder box list its folder.
        Raise(f, "TextBox2_KeyPress", New KeyPressEventArgs(ChrW(13)))
        Assert.Equal(New String() {"c.NL5"}, f.ListBox1.Items.Cast(Of String).ToArray())
        ' A folder that isn't there is reported, and the list stays.
        f.TextBox2.Text = Path.Combine(Education, "missing")
        Dim seen = WithDialogs(Sub() Raise(f, "TextBox2_KeyPress", New KeyPressEventArgs(ChrW(13))))
        Assert.Contains("フォルダが見つかりません。", seen.Single())
        ' The list is compared again after the failed Enter to show that the earlier c.NL5 entry
        ' was not cleared.
        Assert.Equal(New String() {"c.NL5"}, f.ListBox1.Items.Cast(Of String).ToArray())
        CloseAll()
    End Sub

    <Fact>
    Public Sub ReadingAChosenResultCopiesItAndOpensTheResults()
        ' A second result, for a folder other than the data folder.
        Calculate(" .6")
        ' The bytes and constants of the " .6" run are kept so that, later, the copy in the other
        ' folder can be shown to open with these constants rather than with those of the run that
        ' follows.
        Dim otherResult() As Byte = File.ReadAllBytes(Path.Combine(Education, "NL5.tmp")), otherConstants As String = My.Forms.Form3.Text1.Text
        Calculate()
        ' Renaming the fresh NL5.tmp to r.NL5 gives the launcher a result file to list. It also
        ' lets the read be checked by whether it writes NL5.tmp again.
        File.Move(Path.Combine(Education, "NL5.tmp"), Path.Combine(Education, "r.NL5"))
        CloseAll()
        Dim f As Form1 = My.Forms.Form1
        Raise(f, "Form1_VisibleChanged")
        f.ListBox1.SelectedItem = "r.NL5"
        Raise(f, "Command2_Click")
        ' Reading the chosen file is expected to copy its text unchanged into NL5.tmp, and the
        ' results screen is then built from that copy.
        Assert.Equal(File.ReadAllText(Path.Combine(Education, "r.NL5")), File.ReadAllText(Path.Combine(Education, "NL5.tmp")))
        Assert.True(My.Forms.Form3.Visible)
        Assert.Contains("等価屈折率=3.350", My.Forms.Form3.Text1.Text)
        ' A result in another folder, listed after Enter in the folder box, opens with its own constants.
        Directory.CreateDirectory(Path.Combine(Education, "other"))
        File.WriteAllBytes(Path.Combine(Education, "other", "o.NL5"), otherResult)
        CloseAll()
        f = My.Forms.Form1
        Raise(f, "Form1_VisibleChanged")
        f.TextBox2.Text = Path.Combine(Education, "other")
        Raise(f, "TextBox2_KeyPress", New KeyPressEventArgs(ChrW(13)))
        f.ListBox1.SelectedItem = "o.NL5"
        Raise(f, "Command2_Click")
        Assert.Equal(otherConstants, My.Forms.Form3.Text1.Text)
        CloseAll()
    End Sub

    <Fact>
    Public Sub NewCalculationOpensTheInputScreen()
        FreshFolder()
        Dim f As Form1 = My.Forms.Form1
        Raise(f, "Command1_Click")
        Assert.True(My.Forms.Form2.Visible)
        Assert.False(f.Visible)
        CloseAll()
    End Sub

    <Fact>
    Public Sub VersionOpensTheVersionDialogOnEachScreen()
        Calculate()
        Dim seen As New List(Of String)
        ' A new launcher is created for its menu item, while the input and results screens come
        ' from My.Forms.
        For Each item As ToolStripMenuItem In {New Form1().NlayVer, My.Forms.Form2.NlayVer, My.Forms.Form3.NlayVer}
            seen.AddRange(WithDialogs(Sub() item.PerformClick()))
        Next
        ' Three dialogs mean one version dialog for each of the three menu items clicked.
        Assert.Equal(3, seen.Count)
        Assert.All(seen, Sub(s) Assert.StartsWith("バージョン情報", s))
        CloseAll()
    End Sub

    <Fact>
    Public Sub HelpHandsItsPageToTheOpenerOnEachScreen()
        Calculate()
        ' A recording xdg-open first on PATH; the pages are found from the current directory.
        Dim bin As String = Path.Combine(Education, "bin"), record As String = Path.Combine(Education, "opened")
        Directory.CreateDirectory(bin)
        ' The script appends its first argument to the record file, so each page handed to the
        ' opener adds one line.
        File.WriteAllText(Path.Combine(bin, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" >> """ & record & """" & vbLf)
        ' The script must be executable before any menu item runs it, so the test waits for chmod
        ' to finish.
        Process.Start("chmod", "+x """ & Path.Combine(bin, "xdg-open") & """").WaitForExit()
        Dim oldPath As String = Environment.GetEnvironmentVariable("PATH"), oldDir As String = CurDir()
        ' Putting bin first on the colon-separated PATH makes this script win over any system
        ' xdg-open.
        Environment.SetEnvironmentVariable("PATH", bin & ":" & oldPath)
        ChDir(SrcDir)
        Try
            For Each item As ToolStripMenuItem In {New Form1().NlayWay, My.Forms.Form2.NlayWay, My.Forms.Form3.NlayWay}
                item.PerformClick()
            Next
            ' The opener runs as a separate process, so the record is polled for three lines, 50
            ' times at 100 ms each, up to about 5 seconds.
            For i As Integer = 1 To 50
                If File.Exists(record) AndAlso File.ReadAllLines(record).Length = 3 Then Exit For
                Threading.Thread.Sleep(100)
            Next
            ' Only the file names are compared, sorted, because the processes may finish in any
            ' order and the paths depend on the current directory.
            Assert.Equal(New String() {"gamen1.htm", "gamen2.htm", "gamen3.htm"}, File.ReadAllLines(record).Select(Function(l) Path.GetFileName(l)).OrderBy(Function(l) l).ToArray())
        Finally
            ' PATH and the working directory are restored in Finally, so a failed assertion does
            ' not leave later tests running the recording script.
            Environment.SetEnvironmentVariable("PATH", oldPath)
            ChDir(oldDir)
            CloseAll()
        End Try
    End Sub

End Class
