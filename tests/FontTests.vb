''' <summary>
''' Tests opening fonts through Form1's Open menu, and the settings window Dialog2. Each test draws
''' a small PNG font in the temp folder and drives the program inside Run, on a thread of its own.
''' The modal dialogs that a click will show are queued first with Answer, in the order they appear,
''' so each Answer call comes before its click. Results are read as pixels of the preview, and some
''' tests check the .cfg that opening a font writes beside it.
''' </summary>
Public Class FontTests
    Inherits FormTest

    <Fact>
    Public Sub OpenGridFontAsksItsLayoutOnceAndWritesCfg()
        ' Three 4x4 cells: blue, red, green. With ASCII Start 64, "A" is glyph 1 and "B" glyph 2.
        Dim font As String = MakeGrid()
        ' Stays False unless a modal form follows the file dialog on the second open. It is
        ' asserted after Run returns.
        Dim askedAgain As Boolean = False
        Run(Sub()
                Forms.Form1.Show()
                ' Two answers for one click. The file dialog gets the path, then Dialog1, shown
                ' because the font has no .cfg yet, gets 4x4 cells with the BFW box unchecked.
                Answer(PickFile(font), Sub(f)
                                           Dim d As TheCheat.Dialog1 = DirectCast(f, TheCheat.Dialog1)
                                           d.NumericUpDown1.Value = 4 : d.NumericUpDown2.Value = 4
                                           d.OK_Button.PerformClick()
                                       End Sub)
                Forms.Form1.OpenToolStripMenuItem.PerformClick()
                Forms.Form1.ASCIIStart = 64 : Forms.Form1.TextBox1.Text = "AB"
                Dim shown As Bitmap = Preview()
                ' "A" is drawn from x 16 and is 4 wide, so x 17 is inside it. "B" starts at 16 + 4
                ' + 1 spacing = 21, so x 22 is in it.
                Assert.Equal(Color.Red.ToArgb, shown.GetPixel(17, 10).ToArgb)
                Assert.Equal(Color.Lime.ToArgb, shown.GetPixel(22, 10).ToArgb)
                ' With its .cfg written, the font opens again without Dialog1.
                Answer(PickFile(font), Sub(f)
                                           ' Closing the form ends its ShowDialog without OK, so a
                                           ' wrongly shown Dialog1 makes the test fail through
                                           ' askedAgain.
                                           askedAgain = True
                                           f.Close()
                                       End Sub)
                Forms.Form1.OpenToolStripMenuItem.PerformClick()
            End Sub)
        Assert.False(askedAgain)
        ' The .cfg is comma separated. Fields 16 to 18 are the BFW flag and the cell width and
        ' height that Dialog1 set.
        Assert.Equal({"False", "4", "4"}, IO.File.ReadAllText(font & ".cfg").Split(","c).Skip(16).Take(3))
    End Sub

    <Fact>
    Public Sub OpenBfwStripCutsGlyphsBetweenMarks()
        ' Marks at x 0, 4 and 10 in row 0: glyph 0 is 3 columns wide (red), glyph 1 is 5 (green).
        Dim font As String = MakeImage("strip.png", 11, 5, Tuple.Create(New Rectangle(0, 0, 11, 1), Color.White),
                                       Tuple.Create(New Rectangle(0, 0, 1, 1), Color.Magenta), Tuple.Create(New Rectangle(4, 0, 1, 1), Color.Magenta),
                                       Tuple.Create(New Rectangle(10, 0, 1, 1), Color.Magenta), Tuple.Create(New Rectangle(1, 1, 3, 4), Color.Red),
                                       Tuple.Create(New Rectangle(5, 1, 5, 4), Color.Lime))
        Run(Sub()
                Forms.Form1.Show()
                Answer(PickFile(font), Sub(f)
                                           ' Only the BFW box is set; the cell size boxes keep
                                           ' Dialog1's values.
                                           DirectCast(f, TheCheat.Dialog1).CheckBox1.Checked = True
                                           Click("OK")(f)
                                       End Sub)
                Forms.Form1.OpenToolStripMenuItem.PerformClick()
                ' With ASCII Start 65, "A" is glyph 0 (red, 3 wide) and "B" is glyph 1 (green, 5
                ' wide).
                Forms.Form1.ASCIIStart = 65 : Forms.Form1.TextBox1.Text = "AB"
                Dim shown As Bitmap = Preview()
                ' "A" covers x 16 to 18; after one pixel of letter spacing "B" covers x 20 to 24.
                Assert.Equal({Color.Red.ToArgb, Color.Black.ToArgb, Color.Lime.ToArgb, Color.Lime.ToArgb, Color.Black.ToArgb},
                             {shown.GetPixel(18, 11).ToArgb, shown.GetPixel(19, 11).ToArgb, shown.GetPixel(20, 11).ToArgb, shown.GetPixel(24, 11).ToArgb, shown.GetPixel(25, 11).ToArgb})
            End Sub)
        ' Field 16 holds the BFW flag that the checkbox set.
        Assert.Equal("True", IO.File.ReadAllText(font & ".cfg").Split(","c)(16))
    End Sub

    <Fact>
    Public Sub MissingFontFileIsReportedAndTheFontKept()
        Dim said As New List(Of String), missing As String = IO.Path.Combine(Dir, "gone.png")
        Run(Sub()
                StartOnGrid()
                Forms.Form1.TextBox1.Text = "A"
                ' One message box is expected for each loader, and each is answered with OK.
                Answer(Message(said, "OK"), Message(said, "OK"))
                Forms.Form1.LoadFont(missing)
                Forms.Form1.LoadFontB(missing)
                ' Red at x 17 is still glyph 1 of the grid, so both failed loads left
                ' StartOnGrid's font in place.
                Assert.Equal(Color.Red.ToArgb, Preview().GetPixel(17, 10).ToArgb)
            End Sub)
        Assert.Equal({"Cannot open file: " & vbCrLf & missing, "Cannot open file: " & vbCrLf & missing}, said)
    End Sub

    <Fact>
    Public Sub FontSettingsChangeThePreviewAtOnce()
        Dim font As String = Nothing
        Run(Sub()
                font = StartOnGrid()
                Forms.Form1.TextBox1.Text = "AB"
                ' Button2 shows Dialog2 without blocking, so the test sets its controls directly
                ' and no Answer is needed.
                Forms.Form1.Button2.PerformClick()
                Forms.Dialog2.LetterSpacing.Value = 5
                ' With spacing 5, "A" covers x 16 to 19 and "B" starts at 20 + 5 = 25, so x 26 is
                ' green.
                Assert.Equal(Color.Lime.ToArgb, Preview().GetPixel(26, 10).ToArgb)
                ' Font Width 2 cuts the same image into six cells: "A" is now blue, "B" red at x 23.
                Forms.Dialog2.FontWidth.Value = 2
                ' With 2-wide cells, glyph 1 is image columns 2 and 3 (blue) and glyph 2 is
                ' columns 4 and 5 (red). "B" starts at 16 + 2 + 5 = 23.
                Assert.Equal({Color.Blue.ToArgb, Color.Red.ToArgb}, {Preview().GetPixel(16, 10).ToArgb, Preview().GetPixel(23, 10).ToArgb})
                ' Each colour button reads its own colour dialog, however it was closed.
                Answer(Sub(f)
                           Forms.Form1.ColorDialog1.Color = Color.Yellow
                           f.Close()
                       End Sub, Sub(f)
                                    Forms.Form1.ColorDialog2.Color = Color.Navy
                                    f.Close()
                                End Sub)
                Forms.Dialog2.Button1.PerformClick()
                Forms.Dialog2.Button2.PerformClick()
                Assert.Equal({Color.Yellow, Color.Navy}, {Forms.Form1.ClipRectColor, Forms.Form1.BackgroundColor})
                ' The window reopens where it was moved to.
                Forms.Dialog2.Location = New Point(70, 80)
                Forms.Dialog2.Close()
                Forms.Form1.Button2.PerformClick()
                Assert.Equal(New Point(70, 80), Forms.Dialog2.Location)
            End Sub)
    End Sub
End Class
