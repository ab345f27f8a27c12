Imports System.IO

Public Class InputTests

    <Fact>
    Public Sub OpeningFillsTheScreenFromTheDefaultInput()
        ' The default NL5-0.DNL gives 3 in Text4, " 3.5" and " .2" in the second entries of Text41
        ' and Text43, and ＴＥ in Label6.
        Dim f As Form2 = InputScreen()
        Assert.Equal(3, Val(f.Text4.Text))
        Assert.Equal(" 3.5", f.Text41(1).Text)
        Assert.Equal(" .2", f.Text43(1).Text)
        Assert.Equal("ＴＥ", f.Label6.Text)
        CloseAll()
    End Sub

    <Fact>
    Public Sub CalculationFindsTheGuidedModeAndOpensTheResults()
        Calculate()
        ' Neff turns the κz written to NL5.tmp into an effective index. Checking only a band lets
        ' small numeric changes still pass.
        Assert.InRange(Neff("NL5.tmp"), 3.17, 3.5)
        Assert.True(My.Forms.Form3.Visible)
        CloseAll()
    End Sub

    <Fact>
    Public Sub SaveSlotWritesTheScreenAndLoadSlotReadsItBack()
        Dim f As Form2 = InputScreen()
        f.Text5.Text = "1.3"
        f.Text43(1).Text = "0.5"
        ' Command13 saves into slot 3, so NL5-3.DNL must appear. The values are then changed so
        ' that the load through Command3 has something to restore.
        Raise(f, "Command13_Click")
        Assert.True(File.Exists(Path.Combine(Education, "NL5-3.DNL")))
        f.Text5.Text = "0.78"
        f.Text43(1).Text = "0.2"
        Raise(f, "Command3_Click")
        Assert.Equal(1.3, Val(f.Text5.Text))
        Assert.Equal(0.5, Val(f.Text43(1).Text))
        ' Label100 shows the base name of the file last loaded.
        Assert.Equal("NL5-3", f.Label100.Text)
        ' Slot 1 was never saved: the load says so and the screen keeps its values.
        Dim seen = WithDialogs(Sub() Raise(f, "Command1_Click"))
        Assert.Single(seen)
        Assert.StartsWith("エラー", seen(0))
        Assert.Equal(1.3, Val(f.Text5.Text))
        Assert.Equal("NL5-3", f.Label100.Text)
        CloseAll()
    End Sub

    <Fact>
    Public Sub SwitchesChangeWhatTheyName()
        Dim f As Form2 = InputScreen()
        ' Each handler is clicked once from the default input, and only the text it then shows is
        ' checked.
        Raise(f, "Command22_Click")
        Assert.Equal("TM", f.Text6.Text)
        Assert.Equal("ＴＭ", f.Label6.Text)
        Raise(f, "Command23_Click")
        Assert.Equal("高次ﾓｰド", f.Label28.Text)
        Raise(f, "Command21_Click")
        Assert.Equal("Ａｌの組成比", f.Label3.Text)
        Raise(f, "Command25_Click")
        Assert.Equal(1, Val(f.Text30.Text))
        Raise(f, "Command28_Click")
        Assert.Equal(" 無し  ", f.Label33.Text)
        Raise(f, "Command29_Click")
        Assert.Equal("点で表示", f.Label35.Text)
        Raise(f, "Command30_Click")
        Assert.Equal("両端のみ", f.Label36.Text)
        CloseAll()
    End Sub

    <Fact>
    Public Sub RangeChecksPutBackTheirDefaults()
        Dim f As Form2 = InputScreen()
        ' Assigning Text runs the range check at once, and an out-of-range value falls back to its
        ' default: 41 in Text4 gives 3, and 0 in Text14 gives 7.
        f.Text4.Text = "41"
        Assert.Equal("3", f.Text4.Text)
        f.Text14.Text = "0"
        Assert.Equal("7", f.Text14.Text)
        f.Text18.Text = "20000"
        Assert.Equal("10", f.Text18.Text)
        ' An out-of-range Text31 also puts 0.1 into Text11, so the check ties these two boxes.
        f.Text31.Text = "2"
        Assert.Equal("0.1", f.Text31.Text)
        Assert.Equal("0.1", f.Text11.Text)
        f.Text32.Text = "95"
        Assert.Equal("90", f.Text32.Text)
        CloseAll()
    End Sub

    <Fact>
    Public Sub MenuScreenGoesBackToTheLauncher()
        Dim f As Form2 = InputScreen()
        ' Any dialog the menu item opens is closed by WithDialogs. Then the launcher must be
        ' visible and the input screen hidden.
        WithDialogs(Sub() f.NlayMenu.PerformClick())
        Assert.True(My.Forms.Form1.Visible)
        Assert.False(f.Visible)
        CloseAll()
    End Sub

    <Fact>
    Public Sub FileMenuWritesAndReadsAnInputFile()
        Dim f As Form2 = InputScreen()
        Dim saved As String = Path.Combine(Education, "slab.DNL")
        f.Text5.Text = "1.55"
        ' TypeFileName fills the save dialog's name box and presses its button. Label100 then
        ' shows the saved file's base name.
        WithDialogs(Sub() f.NlayWrite.PerformClick(), Sub(d) TypeFileName(d, saved))
        Assert.Equal("slab", f.Label100.Text)
        ' A cancelled save writes nothing, not even to the last file's name.
        File.Copy(saved, saved & ".bak")
        File.Delete(saved)
        WithDialogs(Sub() f.NlayWrite.PerformClick())
        Assert.False(File.Exists(saved))
        File.Move(saved & ".bak", saved)
        f.Text5.Text = "0.78"
        WithDialogs(Sub() f.NlayRead.PerformClick(), Sub(d) TypeFileName(d, saved))
        Assert.Equal(1.55, Val(f.Text5.Text))
        ' A file that can't be read, or a place that can't be written, is reported and changes
        ' nothing.
        WriteFile("bad.DNL", """cut short""")
        ' A file with a single field can't be read. The error must leave Text5 and Label100 as the
        ' last good read set them.
        Dim seen = WithDialogs(Sub() f.NlayRead.PerformClick(), Sub(d) TypeFileName(d, Path.Combine(Education, "bad.DNL")))
        Assert.Contains(seen, Function(s) s.StartsWith("エラー"))
        Assert.Equal(1.55, Val(f.Text5.Text))
        Assert.Equal("slab", f.Label100.Text)
        ' A path inside a folder that doesn't exist can't be written, and Label100 keeps the old
        ' name.
        seen = WithDialogs(Sub() f.NlayWrite.PerformClick(), Sub(d) TypeFileName(d, Path.Combine(Education, "missing", "x.DNL")))
        Assert.Contains(seen, Function(s) s.StartsWith("エラー"))
        Assert.Equal("slab", f.Label100.Text)
        CloseAll()
    End Sub

    <Fact>
    Public Sub StopEndsARunningSearchAndStaysOnTheInputScreen()
        Dim f As Form2 = InputScreen()
        f.Text4.Text = "40"
        For i As Short = 0 To 39
            ' Forty entries alternating 3.17 and 3.5, each 0.1 thick, make the search long enough
            ' for the stop to land while it runs.
            f.Text41(i).Text = If(i Mod 2 = 0 Or i = 39, "3.17", "3.5")
            f.Text43(i).Text = "0.1"
        Next
        ' The search clears stopflag once before its passes, so the stop is clicked on every tick.
        Dim t As New Timer With {.Interval = 1}
        ' Ticks arrive only while the running search lets the message loop run, so each click
        ' reaches it from inside Command31_Click.
        AddHandler t.Tick, Sub() f.NlayInt.PerformClick()
        t.Start()
        Raise(f, "Command31_Click")
        t.Stop()
        Assert.True(stopflag)
        Assert.True(f.Visible)
        ' A stopped search leaves no NL5.tmp behind and keeps the input screen in front.
        Assert.False(File.Exists(Path.Combine(Education, "NL5.tmp")))
        CloseAll()
    End Sub

End Class
