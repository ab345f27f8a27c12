Imports System.Drawing.Printing
Imports System.IO

Public Class ResultsTests

    ''' <summary>
    ''' Inked counts visible pixels darker than 200 in any channel, sampling every second column and
    ''' row. For a 580 by 490 rectangle that is 290 × 245 = 71050 samples, with Right and Bottom
    ''' themselves excluded.
    ''' </summary>
    Private Shared Function Inked(ByVal img As Bitmap, ByVal r As Rectangle) As Integer
        Dim n As Integer = 0
        For x As Integer = r.Left To r.Right - 1 Step 2
            For y As Integer = r.Top To r.Bottom - 1 Step 2
                Dim c As Color = img.GetPixel(x, y)
                If c.A > 0 AndAlso (c.R < 200 Or c.G < 200 Or c.B < 200) Then n += 1
            Next
        Next
        Return n
    End Function

    <Fact>
    Public Sub PlotButtonsDrawTheirPlotAndNumberIt()
        Calculate()
        Dim f As Form3 = My.Forms.Form3
        f.Command2.PerformClick()
        ' Text2 is expected to show the number of the plot button pressed, 2 here and 6 after
        ' Command6; Val reads its leading number.
        Assert.Equal(2, Val(f.Text2.Text))
        ' The field curve crosses the middle of the Ey frame (x 50 to 650, y 10 to 520).
        Assert.True(Inked(CType(f.Picture1.Image, Bitmap), New Rectangle(60, 20, 580, 490)) > 200)
        f.Command6.PerformClick()
        Assert.Equal(6, Val(f.Text2.Text))
        ' ALL at half scale puts its far-field frame at x 375 to 675, y 297 to 435.
        Assert.True(Inked(CType(f.Picture1.Image, Bitmap), New Rectangle(380, 300, 290, 130)) > 100)
        CloseAll()
    End Sub

    <Fact>
    Public Sub NextModeRewritesTheResultWithTheOtherMode()
        Calculate(" .6")
        ' The mode found first for the " .6" input is kept to check that the next-mode step
        ' changes it and the previous-mode step brings it back.
        Dim first As Double = Kz("NL5.tmp")
        Dim f As Form3 = My.Forms.Form3
        Dim constants As String = f.Text1.Text
        Raise(f, "Command9_Click")
        Assert.NotEqual(first, Kz("NL5.tmp"))
        ' The new mode's effective index must still lie between 3.17 and 3.5, and the constants
        ' text must change with it.
        Assert.InRange(Neff("NL5.tmp"), 3.17, 3.5)
        Assert.NotEqual(constants, f.Text1.Text)
        Raise(f, "Command8_Click")
        ' After Command8 the earlier κz must return, compared to 3 decimal places.
        Assert.Equal(first, Kz("NL5.tmp"), 3)
        CloseAll()
    End Sub

    <Fact>
    Public Sub WithNoFurtherModeTheStepGoesBackToTheLauncher()
        Calculate()
        Dim f As Form3 = My.Forms.Form3
        ' With only one mode, the next-mode step is expected to show a message, which WithDialogs
        ' absorbs, and then hand control back to the launcher.
        WithDialogs(Sub() Raise(f, "Command9_Click"))
        Assert.False(f.Visible)
        Assert.True(My.Forms.Form1.Visible)
        CloseAll()
    End Sub

    <Fact>
    Public Sub SavedResultIsListedAndOpensWithTheSameConstants()
        Calculate()
        Dim f As Form3 = My.Forms.Form3
        Dim constants As String = f.Text1.Text
        Dim saved As String = Path.Combine(Education, "r.NL5")
        ' Saved where a comma is the decimal separator, the confinement factors keep their value.
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        ' de-DE writes a comma as the decimal separator, and the Finally block puts the thread's
        ' culture back even if the save throws.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            ' The second argument handles the save dialog by typing the file name into it.
            WithDialogs(Sub() f.NlayWrite.PerformClick(), Sub(d) TypeFileName(d, saved))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
        Assert.True(File.Exists(saved))
        ' Val always reads a period as the decimal point, whatever the culture. So factors written
        ' with a comma would not compare equal to those in NL5.tmp.
        Assert.Equal(Fields("NL5.tmp")(4).Skip(10).Take(3).Select(Function(x) Val(x)), Fields("r.NL5")(4).Skip(10).Take(3).Select(Function(x) Val(x)))
        ' A cancelled save writes nothing, not even to the last file's name.
        File.Delete(saved)
        WithDialogs(Sub() f.NlayWrite.PerformClick())
        Assert.False(File.Exists(saved))
        ' The file is saved again after the cancelled save so that the launcher reached through
        ' NlayMenu has r.NL5 to list.
        WithDialogs(Sub() f.NlayWrite.PerformClick(), Sub(d) TypeFileName(d, saved))
        WithDialogs(Sub() f.NlayMenu.PerformClick())
        Dim launcher As Form1 = My.Forms.Form1
        Assert.Contains("r.NL5", launcher.ListBox1.Items.Cast(Of String))
        launcher.ListBox1.SelectedItem = "r.NL5"
        Raise(launcher, "Command2_Click")
        Assert.Equal(constants, My.Forms.Form3.Text1.Text)
        CloseAll()
    End Sub

    <Fact>
    Public Sub PrintPageDrawsThePlotAndTheConstants()
        Calculate()
        Dim f As Form3 = My.Forms.Form3
        f.Command5.PerformClick()
        Dim pd As New PrintDocument
        Dim preview As New PreviewPrintController
        pd.PrintController = preview
        ' pd_PrintPage is bound by name to this form's instance. The PreviewPrintController
        ' renders the page to an image instead of sending it to a printer.
        AddHandler pd.PrintPage, CType([Delegate].CreateDelegate(GetType(PrintPageEventHandler), f, "pd_PrintPage"), PrintPageEventHandler)
        pd.Print()
        Dim page As Bitmap = CType(preview.GetPreviewPageInfo()(0).Image, Bitmap)
        ' sx and sy convert page units into preview pixels; for example, a page image 850 px wide
        ' on paper 850 units wide gives sx = 1.
        Dim sx As Double = page.Width / pd.DefaultPageSettings.PaperSize.Width
        Dim sy As Double = page.Height / pd.DefaultPageSettings.PaperSize.Height
        ' The far-field frame at 50..650 by 35..310, and the rows of the three layers below 1000.
        Assert.True(Inked(page, New Rectangle(CInt(60 * sx), CInt(40 * sy), CInt(580 * sx), CInt(260 * sy))) > 50)
        Assert.True(Inked(page, New Rectangle(CInt(10 * sx), CInt(1030 * sy), CInt(500 * sx), CInt(60 * sy))) > 20)
        CloseAll()
    End Sub

    <Fact>
    Public Sub CopyPutsTheConstantsAndThePictureOnTheClipboard()
        Calculate()
        Dim f As Form3 = My.Forms.Form3
        f.NlayCopyText.PerformClick()
        Assert.Equal(f.Text1.Text, Clipboard.GetText())
        ' A plot is drawn with Command4 before the picture copy, and the test then expects an
        ' image on the clipboard.
        f.Command4.PerformClick()
        f.NlayCopyPicture.PerformClick()
        Assert.True(Clipboard.ContainsImage())
        CloseAll()
    End Sub

    <Fact>
    Public Sub DigitsSetInTheDigitsDialogAreUsedNext()
        Calculate()
        Dim f As Form3 = My.Forms.Form3
        ' Double-clicking the constants box is expected to open the digits dialog, Form7.
        Raise(f, "Text1_DoubleClick")
        Dim d As Form7 = My.Forms.Form7
        Assert.True(d.Visible)
        ' The second box is κz (item 3), shown with 3 decimals by default.
        d.Controls.OfType(Of NumericUpDown)().ElementAt(1).Value = 1
        d.Command1.PerformClick()
        ' digit.tmp is comma-separated, so index 2 holds the κz setting just changed to 1.
        Assert.Equal("1", File.ReadAllText(Path.Combine(Education, "digit.tmp")).Split(","c)(2))
        Raise(f, "Form3_Load")
        ' With one decimal, κz must show a single digit after the point, followed by the
        ' full-width parenthesis.
        Assert.Matches("κz=\d+\.\d（", f.Text1.Text)
        ' A digits file that is cut short is replaced by the defaults.
        File.WriteAllText(Path.Combine(Education, "digit.tmp"), "3,0,0")
        Raise(f, "Form3_Load")
        ' A three-field file is expected to be rewritten with the full default list, whose first
        ' fields are 3,0,0,3,3,3,2,4,4,0,0,3.
        Assert.StartsWith("3,0,0,3,3,3,2,4,4,0,0,3,", File.ReadAllText(Path.Combine(Education, "digit.tmp")))
        CloseAll()
    End Sub

    <Fact>
    Public Sub PaletteSwitchesAndRangeChecks()
        Calculate()
        Dim f As Form3 = My.Forms.Form3
        ' Each label click is expected to change the wording of its paired label, so the new texts
        ' show that the setting switched.
        Raise(f, "Label4_Click")
        Assert.Equal(" 無し  ", f.Label23.Text)
        Raise(f, "Label6_Click")
        Assert.Equal("点で表示", f.Label25.Text)
        Raise(f, "Label7_Click")
        Assert.Equal("両端のみ", f.Label26.Text)
        Raise(f, "Label18_Click")
        Assert.Equal("太い", f.Label27.Text)
        Raise(f, "Label13_Click")
        Assert.NotEqual("(自動) ", f.Text20.Text)
        ' Out-of-range entries are expected to be replaced at once: -5 becomes 1 and sets Text10
        ' to 1E-06, 11 becomes 0.1 in Text21, 100 becomes 90, and 11 becomes 7.
        f.Text20.Text = "-5"
        Assert.Equal("1", f.Text20.Text)
        Assert.Equal(0.000001, Val(f.Text10.Text))
        f.Text21.Text = "11"
        Assert.Equal("0.1", f.Text21.Text)
        f.Text22.Text = "100"
        Assert.Equal("90", f.Text22.Text)
        f.Text14.Text = "11"
        Assert.Equal("7", f.Text14.Text)
        CloseAll()
    End Sub

    <Fact>
    Public Sub WindowMenuGoesBackToTheInputScreen()
        Calculate()
        Dim f As Form3 = My.Forms.Form3
        f.NlayInput.PerformClick()
        ' DoEvents lets the screen switch that was queued by the menu click run before the
        ' visibility of the two screens is checked.
        Application.DoEvents()
        Assert.True(My.Forms.Form2.Visible)
        Assert.False(f.Visible)
        CloseAll()
    End Sub

    <Fact>
    Public Sub FarFieldPlotShowsTheHalfWidthOfThePattern()
        Calculate()
        Dim rec As New TextRecorder
        ' The recorder is expected to collect the strings drawn by the far-field routine, so the
        ' half-width label can be read back at scale 1.
        My.Forms.Form3.Hyouji_FFP(rec, New Pen(Color.Black), New SolidBrush(Color.Black), New Font("Arial", 10), 1)
        Dim fwhm As String = rec.Strings.Single(Function(s) s.StartsWith("半値全幅= "))
        ' The slab's pattern falls to half at about ±37 degrees.
        Assert.InRange(Val(fwhm.Substring(6)), 60, 85)
        CloseAll()
    End Sub

    <Fact>
    Public Sub NearFieldFrameFromANonZeroMinimumKeepsItsTicksInside()
        Calculate()
        Dim rec As New TextRecorder
        Dim D() As Double = {0, 0, 0.0000002, 0}
        My.Forms.Form3.WAKU_NFP(rec, New Pen(Color.Black), 1, -1, 0.000002, 0.0000005, 250, 265, 3, D)
        ' The frame runs from x 250 to 650.
        Assert.InRange(rec.LineX.Max(), 250, 650)
        CloseAll()
    End Sub

End Class
