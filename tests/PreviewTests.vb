Public Class PreviewTests
    Inherits FormTest

    <Fact>
    Public Sub StartRestoresLastFontAndItsCfg()
        Dim font As String = MakeImage("last.png", 8, 8, Tuple.Create(New Rectangle(0, 0, 8, 8), Color.Red))
        Dim table As String = IO.Path.Combine(Dir, "one.tbl")
        IO.File.WriteAllText(table, "41=A")
        ' Space 5, line 2, letter 3, ASCII Start 65, offsets 10 and 4, zoom 2, lime background shown
        ' instead of the image, 8x8 cells, the table above in Windows-1252.
        IO.File.WriteAllText(font & ".cfg", "5,2,3,65,10,4,100,50,2,-65536,-16711936,True,True,False,True,False,False,8,8,sfframe.gif,False," & table & ",1252")
        IO.File.WriteAllText("TheCheat.cfg", font & ",30,40")
        Run(Sub()
                Forms.Form1.Show()
                Assert.Equal({5D, 2D, 3D, 65D, 10D, 4D, 2D}, {Forms.Dialog2.SpaceWidth.Value, Forms.Dialog2.LineSpacing.Value, Forms.Dialog2.LetterSpacing.Value,
                             Forms.Dialog2.ASCIIStart.Value, Forms.Dialog2.XOffset.Value, Forms.Dialog2.YOffset.Value, Forms.Dialog2.ZoomFac.Value})
                Assert.Equal({True, True, False, True}, {Forms.Dialog2.EnableClipping.Checked, Forms.Dialog2.ShowClipRect.Checked, Forms.Dialog2.ShowBackground.Checked, Forms.Dialog2.OverrideBackColor.Checked})
                Assert.Equal({30, 40, 1252}, {Forms.Form1.Dialog2X, Forms.Form1.Dialog2Y, Forms.Form1.Encoding.CodePage})
                Assert.Equal(Color.Red.ToArgb, Forms.Form1.ColorDialog1.Color.ToArgb)
                Forms.Form1.TextBox1.Text = "A"
                Dim shown As Bitmap = Preview()
                Assert.Equal({Color.Lime.ToArgb, Color.Red.ToArgb}, {shown.GetPixel(5, 5).ToArgb, shown.GetPixel(22, 12).ToArgb})
            End Sub)
        ' A table that is gone since is reported, and the start goes on with the font.
        Dim said As New List(Of String)
        IO.File.Delete(table)
        Run(Sub()
                Answer(Message(said, "OK"))
                Forms.Form1.Show()
                Assert.Equal(65D, Forms.Dialog2.ASCIIStart.Value)
            End Sub)
        Assert.Equal({"Could not find table file: " & table & "."}, said)
    End Sub

    <Fact>
    Public Sub TextIsLaidOutWithSpacingLineBreaksAndZoom()
        Run(Sub()
                StartOnGrid()
                ' Line 1: "A" at x 16, "B" at 21. Line 2 starts 4 lower (height 4 - 1 + line spacing 1):
                ' "A" at 16, a space of 3 after the letter spacing, "B" at 24.
                Forms.Form1.TextBox1.Text = "AB" & vbCrLf & "A B"
                Dim shown As Bitmap = Preview()
                Assert.Equal({Color.Red.ToArgb, Color.Lime.ToArgb, Color.Red.ToArgb, Color.Black.ToArgb, Color.Lime.ToArgb},
                             {shown.GetPixel(16, 12).ToArgb, shown.GetPixel(21, 12).ToArgb, shown.GetPixel(16, 13).ToArgb, shown.GetPixel(23, 13).ToArgb, shown.GetPixel(24, 13).ToArgb})
                ' A lone line feed, as Mono's TextBox gives for Enter, breaks the line the same way.
                Forms.Form1.TextBox1.Text = "AB" & vbLf & "A B"
                shown = Preview()
                Assert.Equal({Color.Red.ToArgb, Color.Lime.ToArgb}, {shown.GetPixel(16, 13).ToArgb, shown.GetPixel(24, 13).ToArgb})
                ' Fixed width steps by the cell size alone.
                Forms.Form1.IsFixedWidth = True
                Assert.Equal(Color.Lime.ToArgb, Preview().GetPixel(20, 10).ToArgb)
                Forms.Form1.IsFixedWidth = False : Forms.Form1.ZoomFac = 2
                Assert.Equal({Color.Red.ToArgb, Color.Lime.ToArgb}, {Preview().GetPixel(35, 21).ToArgb, Preview().GetPixel(45, 21).ToArgb})
            End Sub)
    End Sub

    <Fact>
    Public Sub UnknownAndMissingGlyphsAndWrapping()
        Run(Sub()
                StartOnGrid()
                ' "~" is past the last glyph: nothing drawn, a space's advance. "é" is not in the table: glyph 0.
                Forms.Form1.TextBox1.Text = "~A" & ChrW(&HE9)
                Dim shown As Bitmap = Preview()
                Assert.Equal({Color.Black.ToArgb, Color.Red.ToArgb, Color.Blue.ToArgb}, {shown.GetPixel(16, 10).ToArgb, shown.GetPixel(19, 10).ToArgb, shown.GetPixel(24, 10).ToArgb})
                ' A glyph whose right edge would pass 16 pixels short of the box's width goes to the next line.
                Forms.Form1.TextBox1.Text = New String("A"c, (Forms.Form1.PictureBox1.Width - 32) \ 5 + 1)
                Assert.Equal(Color.Red.ToArgb, Preview().GetPixel(16, 13).ToArgb)
            End Sub)
    End Sub

    <Fact>
    Public Sub ClippingColoursAndTransparency()
        Run(Sub()
                StartOnGrid()
                Forms.Form1.TextBox1.Text = "AB@"
                ' Clip 6 wide from x 16: the outline from x 15, "B" (x 21 to 24) cut after x 22.
                Forms.Form1.ClipWidth = 6 : Forms.Form1.EnableClipping = True : Forms.Form1.ShowClipRect = True
                Forms.Form1.ShowBackground = False : Forms.Form1.OverrideBackColor = True : Forms.Form1.BackgroundColor = Color.White
                Dim shown As Bitmap = Preview()
                Assert.Equal({Color.Magenta.ToArgb, Color.Magenta.ToArgb, Color.Lime.ToArgb, Color.White.ToArgb},
                             {shown.GetPixel(15, 10).ToArgb, shown.GetPixel(18, 7).ToArgb, shown.GetPixel(22, 10).ToArgb, shown.GetPixel(23, 10).ToArgb})
                ' Force Transparency clears the font's own background colour (blue, its bottom-left pixel),
                ' so the black background image shows through "@".
                Forms.Form1.EnableClipping = False : Forms.Form1.OverrideBackColor = False : Forms.Form1.ShowBackground = True
                Forms.Form1.ForceTransparency = True
                Assert.Equal(Color.Black.ToArgb, Preview().GetPixel(26, 10).ToArgb)
            End Sub)
    End Sub

    <Fact>
    Public Sub ScrollBarMovesThePreview()
        Run(Sub()
                StartOnGrid()
                Dim bar As VScrollBar = Forms.Form1.VScrollBar1
                bar.Value = bar.Maximum
                GetType(ScrollBar).GetMethod("OnScroll", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(bar, {New ScrollEventArgs(ScrollEventType.ThumbPosition, bar.Value)})
                Assert.Equal(Forms.Form1.Panel1.Height - Forms.Form1.PictureBox1.Height, Forms.Form1.PictureBox1.Top)
            End Sub)
    End Sub
End Class
