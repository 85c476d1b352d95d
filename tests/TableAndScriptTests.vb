''' <summary>
''' Tests loading character tables, files of hex code = text lines, and scripts that split into
''' numbered entries. Both are read with the encoding picked in Dialog4. Each menu item shows the
''' file dialog first and then Dialog4, so their answers are queued in that order. PickEncoding
''' chooses a list entry by name and presses OK or Cancel.
''' </summary>
Public Class TableAndScriptTests
    Inherits FormTest

    ''' <summary>
    ''' The name must match an EncodingInfo.Name from Encoding.GetEncodings; otherwise First throws.
    ''' </summary>
    Private Shared Function PickEncoding(ByVal name As String, ByVal button As String) As Action(Of Form)
        Return Sub(f)
                   Dim list As ComboBox = DirectCast(f, TheCheat.Dialog4).ComboBox1
                   list.SelectedItem = list.Items.Cast(Of Text.EncodingInfo).First(Function(i) i.Name = name)
                   Click(button)(f)
               End Sub
    End Function

    <Fact>
    Public Sub LoadShiftJisTableDrawsItsCharacters()
        Dim table As String = IO.Path.Combine(Dir, "jp.tbl")
        ' Written in code page 932, so the characters come out right only when Shift-JIS is
        ' picked.
        IO.File.WriteAllText(table, "41=" & ChrW(&H3042) & vbCrLf & "42=" & ChrW(&H3044), Text.Encoding.GetEncoding(932))
        Run(Sub()
                StartOnGrid()
                Answer(PickFile(table), PickEncoding("shift_jis", "OK"))
                Forms.Form1.ToolStripMenuItem5.PerformClick()
                ' The table maps these two characters to 41 and 42, the same codes as "A" and "B",
                ' so they draw red and green.
                Forms.Form1.TextBox1.Text = ChrW(&H3042) & ChrW(&H3044)
                Assert.Equal({Color.Red.ToArgb, Color.Lime.ToArgb}, {Preview().GetPixel(17, 10).ToArgb, Preview().GetPixel(22, 10).ToArgb})
                Assert.Equal({table, "932"}, {Forms.Form1.TableFile, CStr(Forms.Form1.Encoding.CodePage)})
            End Sub)
    End Sub

    <Fact>
    Public Sub TableLinesAndLookups()
        Dim table As String = IO.Path.Combine(Dir, "rules.tbl")
        ' Five lines: a plain entry, one without "=", one whose text is "=", a two-byte code
        ' repeating "A", and "B".
        IO.File.WriteAllText(table, "41=A" & vbLf & "no equals sign" & vbLf & "3D==" & vbLf & "8140=A" & vbLf & "42=B")
        Run(Sub()
                StartOnGrid()
                Forms.Form1.LoadTable(table)
                ' The line without "=" is skipped, the text side may be "=", the first entry for a text wins.
                Assert.Equal(4, Forms.Form1.TableSize)
                ' "A" gives 0x41 from its first entry, not 8140. "C", which no line names, gives
                ' 0.
                Assert.Equal({&H41, &H3D, 0}, {CInt(Forms.Form1.IndexFromChar("A")), CInt(Forms.Form1.IndexFromChar("=")), CInt(Forms.Form1.IndexFromChar("C"))})
                ' 41 is one byte and 8140 is two. Index 2 is 8140 because the line without "="
                ' took no slot.
                Assert.Equal({1US, 2US}, {Forms.Form1.Table(0).Bytes, Forms.Form1.Table(2).Bytes})
            End Sub)
    End Sub

    <Fact>
    Public Sub FromFileSplitsScriptIntoEntries()
        Dim script As String = IO.Path.Combine(Dir, "script.txt")
        IO.File.WriteAllText(script, "<LINE>" & ChrW(&H3042) & vbCrLf & "World" & vbCrLf & "<END>" & vbCrLf & vbCrLf & "Second" & vbCrLf & "<END>" & vbCrLf)
        Run(Sub()
                StartOnGrid()
                ' Dialog4 offers the encoding in use, UTF-8.
                Answer(PickFile(script), Click("OK"))
                Forms.Form1.FromFileToolStripMenuItem.PerformClick()
                ' The first entry keeps its line breaks but not the <LINE> text or its <END> line.
                Assert.Equal(ChrW(&H3042) & vbCrLf & "World" & vbCrLf, Forms.Form1.TextBox1.Text)
                ' Blank lines at the start of an entry are dropped; text after the last <END> is one more entry.
                Assert.Equal(3D, Forms.Form1.BlockNum.Maximum)
                ' Entries count from 1, so 2 shows the second.
                Forms.Form1.BlockNum.Value = 2
                Assert.Equal("Second" & vbCrLf, Forms.Form1.TextBox1.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub CancelInEncodingDialogChangesNothing()
        Dim table As String = IO.Path.Combine(Dir, "jp.tbl"), script As String = IO.Path.Combine(Dir, "script.txt")
        IO.File.WriteAllText(table, "41=B")
        IO.File.WriteAllText(script, "Other")
        Run(Sub()
                StartOnGrid()
                Forms.Form1.TextBox1.Text = "A"
                ' Four answers for two clicks: each click shows the file dialog and then Dialog4,
                ' where Shift-JIS is picked and then cancelled.
                Answer(PickFile(table), PickEncoding("shift_jis", "Cancel"), PickFile(script), PickEncoding("shift_jis", "Cancel"))
                Forms.Form1.ToolStripMenuItem5.PerformClick()
                Forms.Form1.FromFileToolStripMenuItem.PerformClick()
                Assert.Equal({"ascii.tbl", "A"}, {Forms.Form1.TableFile, Forms.Form1.TextBox1.Text})
                ' Dialog4 keeps UTF-8 as well, since only its OK button assigns Encoding.
                Assert.Equal({65001, 65001}, {Forms.Form1.Encoding.CodePage, Forms.Dialog4.Encoding.CodePage})
                ' "A" still maps through ascii.tbl; the cancelled table names only "B".
                Assert.Equal(&H41, CInt(Forms.Form1.IndexFromChar("A")))
            End Sub)
    End Sub
End Class
