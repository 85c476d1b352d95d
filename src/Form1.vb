''' <summary>
''' Previews text as it would look in a bitmap font. The font image is cut into glyph rectangles,
''' each character of the current text block is mapped through a hex table to a glyph index, and
''' PictureBox1_Paint draws the glyphs scaled by ZoomFac, with an optional background image, clip
''' frame and transparency. Display settings live in public fields kept in step with Dialog2's
''' controls. They are saved per font image in a comma-separated file named after the image plus
''' ".cfg", while the font path and Dialog2's position go into a global file in the application
''' folder. Form1_Load seeds the fields from the dialogs, then lets both files override them before
''' loading the font, table and background.
''' </summary>
Public Class Form1
    ''' <summary>
    ''' UsesBackground becomes True only once a background bitmap has loaded; until then BackGround
    ''' is Nothing, so painting and reloading check this flag first.
    ''' </summary>
    Dim FontBmp As Bitmap, BackGround As Bitmap, UsesBackground As Boolean = False
    ''' <summary>
    ''' TextData holds one string per text block and Block is the zero-based index on show.
    ''' FontRects holds each glyph's source rectangle in FontBmp and FontSize their count; FontSize
    ''' 0 means no usable font, and the paint handler then draws nothing.
    ''' </summary>
    Dim TextData(0) As String, Block As Integer = 0, FontRects(0) As Rectangle, FontSize As Integer = 0
    Public Dialog2X As Integer, Dialog2Y As Integer
    ''' <summary>
    ''' These settings drive the paint handler; Form1_Load seeds them from Dialog2's controls and
    ''' LoadFileSettings writes both the fields and the controls.
    ''' </summary>
    Public SpaceWidth As Integer, LineSpacing As Integer, LetterSpacing As Integer, ASCIIStart As Integer, XOffset As Integer, YOffset As Integer, ClipWidth As Integer, ClipHeight As Integer
    Public ZoomFac As Integer, ClipRectColor As Color, BackgroundColor As Color, EnableClipping As Boolean
    Public ShowClipRect As Boolean, ShowBackground As Boolean, OverrideBackColor As Boolean, ForceTransparency As Boolean, IsBFWFont As Boolean, CharFontWidth As Integer, CharFontHeight As Integer
    Public BackImage As String, IsFixedWidth As Boolean 'Charfontwidth added, To allow fixed-width fonts.
    Public TableFile As String, Encoding As System.Text.Encoding = System.Text.Encoding.UTF8
    ''' <summary>
    ''' LoadTable fills Table, and TableSize counts its completed entries; IndexFromChar searches
    ''' only the first TableSize slots.
    ''' </summary>
    Public Table() As TableEntry, TableSize As Integer
    Public Structure TableEntry
        ''' <summary>
        ''' Value is the hex key parsed as a number, Bytes is half the count of its hex digits, and
        ''' Str is the text the key stands for.
        ''' </summary>
        Dim Value As UInteger, Bytes As UShort, Str As String
    End Structure

    ''' <summary>
    ''' Writes every per-font setting on one comma-separated line, fields 0 to 22 in the order
    ''' LoadFileSettings reads them back, so the two must change together. Booleans go out as True
    ''' or False, colours as signed ARGB integers, and the encoding as its code page with no
    ''' trailing comma.
    ''' </summary>
    Public Sub SaveFileSettings(ByVal filename As String) 'Creates and saves variables to .cfg file
        ' Opening the writer creates or overwrites the file, so the existence check below runs
        ' after the file is made.
        Dim outstream As New System.IO.StreamWriter(filename) 'Creates file.
        If System.IO.File.Exists(filename) = True Then 'Checks if file was created.
            outstream.Write(SpaceWidth & ",") : outstream.Write(LineSpacing & ",") : outstream.Write(LetterSpacing & ",") 'Writes variables to file in comma-seperated form.
            outstream.Write(ASCIIStart & ",") : outstream.Write(XOffset & ",") : outstream.Write(YOffset & ",") 'Should allow for easy reading later, or other methods of parsing.
            outstream.Write(ClipWidth & ",") : outstream.Write(ClipHeight & ",") : outstream.Write(ZoomFac & ",")
            outstream.Write(ClipRectColor.ToArgb & ",") : outstream.Write(BackgroundColor.ToArgb & ",") : outstream.Write(EnableClipping & ",")
            outstream.Write(ShowClipRect & ",") : outstream.Write(ShowBackground & ",") : outstream.Write(OverrideBackColor & ",")
            outstream.Write(ForceTransparency & ",") : outstream.Write(IsBFWFont & ",") : outstream.Write(CharFontWidth & ",") : outstream.Write(CharFontHeight & ",")
            outstream.Write(BackImage & ",") : outstream.Write(IsFixedWidth & ",")
            outstream.Write(TableFile & ",") : outstream.Write(Encoding.CodePage)
        Else
            MessageBox.Show("Could not create config file.")
        End If
        outstream.Dispose()
    End Sub

    ''' <summary>
    ''' Reads the first line of a file written by SaveFileSettings and assigns each field by
    ''' position, pushing values into Dialog2's controls so the dialog matches. A shorter line sets
    ''' only its leading fields and exits, leaving later settings as they were. Strings go through
    ''' Visual Basic's implicit conversions, so a non-numeric number or a word other than True or
    ''' False throws.
    ''' </summary>
    Public Sub LoadFileSettings(ByVal filename As String)
        Dim myTextFieldParser As New Microsoft.VisualBasic.FileIO.TextFieldParser(filename) 'Takes file
        myTextFieldParser.TextFieldType = FileIO.FieldType.Delimited
        myTextFieldParser.SetDelimiters(",") 'Sets comma delimited
        Dim currentRow() As String = myTextFieldParser.ReadFields 'Returns array containing items split by a comma
        myTextFieldParser.Dispose()
        If currentRow.GetUpperBound(0) < 0 Then Exit Sub
        ' Setting a NumericUpDown Value outside its Minimum to Maximum range throws, so stored
        ' numbers must fit the dialog's ranges.
        SpaceWidth = currentRow(0) : Dialog2.SpaceWidth.Value = SpaceWidth
        If currentRow.GetUpperBound(0) < 1 Then Exit Sub
        LineSpacing = currentRow(1) : Dialog2.LineSpacing.Value = LineSpacing
        If currentRow.GetUpperBound(0) < 2 Then Exit Sub
        LetterSpacing = currentRow(2) : Dialog2.LetterSpacing.Value = LetterSpacing
        If currentRow.GetUpperBound(0) < 3 Then Exit Sub
        ASCIIStart = currentRow(3) : Dialog2.ASCIIStart.Value = ASCIIStart
        If currentRow.GetUpperBound(0) < 4 Then Exit Sub
        XOffset = currentRow(4) : Dialog2.XOffset.Value = XOffset
        If currentRow.GetUpperBound(0) < 5 Then Exit Sub
        YOffset = currentRow(5) : Dialog2.YOffset.Value = YOffset
        If currentRow.GetUpperBound(0) < 6 Then Exit Sub
        ClipWidth = currentRow(6) : Dialog2.ClipWidth.Value = ClipWidth
        If currentRow.GetUpperBound(0) < 7 Then Exit Sub
        ClipHeight = currentRow(7) : Dialog2.ClipHeight.Value = ClipHeight
        If currentRow.GetUpperBound(0) < 8 Then Exit Sub
        ZoomFac = currentRow(8) : Dialog2.ZoomFac.Value = ZoomFac
        If currentRow.GetUpperBound(0) < 9 Then Exit Sub
        ClipRectColor = System.Drawing.Color.FromArgb(currentRow(9)) : ColorDialog1.Color = ClipRectColor
        If currentRow.GetUpperBound(0) < 10 Then Exit Sub
        BackgroundColor = System.Drawing.Color.FromArgb(currentRow(10)) : ColorDialog2.Color = BackgroundColor
        If currentRow.GetUpperBound(0) < 11 Then Exit Sub
        EnableClipping = currentRow(11) : Dialog2.EnableClipping.Checked = EnableClipping
        If currentRow.GetUpperBound(0) < 12 Then Exit Sub
        ShowClipRect = currentRow(12) : Dialog2.ShowClipRect.Checked = ShowClipRect
        If currentRow.GetUpperBound(0) < 13 Then Exit Sub
        ShowBackground = currentRow(13) : Dialog2.ShowBackground.Checked = ShowBackground
        If currentRow.GetUpperBound(0) < 14 Then Exit Sub
        OverrideBackColor = currentRow(14) : Dialog2.OverrideBackColor.Checked = OverrideBackColor
        If currentRow.GetUpperBound(0) < 15 Then Exit Sub
        ForceTransparency = currentRow(15) : Dialog2.ForceTransparency.Checked = ForceTransparency
        If currentRow.GetUpperBound(0) < 16 Then Exit Sub
        ' IsBFWFont has no Dialog2 control here; it only picks which loader the caller runs next.
        IsBFWFont = currentRow(16)
        If currentRow.GetUpperBound(0) < 17 Then Exit Sub
        CharFontWidth = currentRow(17) : Dialog2.FontWidth.Value = CharFontWidth
        If currentRow.GetUpperBound(0) < 18 Then Exit Sub
        CharFontHeight = currentRow(18) : Dialog2.FontHeight.Value = CharFontHeight
        If currentRow.GetUpperBound(0) < 19 Then Exit Sub
        ' Field 19 loads the background at once; a missing file shows a message and keeps the
        ' previous image.
        BackImage = currentRow(19) : OpenFileDialog2.FileName = BackImage : LoadBackgroundImage(BackImage)
        If currentRow.GetUpperBound(0) < 20 Then Exit Sub
        IsFixedWidth = currentRow(20) : Dialog2.IsFixedWidth.Checked = IsFixedWidth
        If currentRow.GetUpperBound(0) < 21 Then Exit Sub
        TableFile = currentRow(21) : OpenFileDialog4.FileName = TableFile
        ' Without field 22 the table is read with the current Encoding; with it, the encoding is
        ' set first so LoadTable decodes the file with it.
        If currentRow.GetUpperBound(0) < 22 Then LoadTable(TableFile) : Exit Sub
        Encoding = System.Text.Encoding.GetEncoding(Convert.ToInt32(currentRow(22))) : LoadTable(TableFile)
    End Sub

    ''' <summary>
    ''' The current font's settings are saved before the dialog opens, but only into a .cfg that
    ''' already exists. A font with its own .cfg loads those settings before the font itself,
    ''' because IsBFWFont and the cell sizes choose the loader and the glyph grid; a font without
    ''' one goes through Dialog1 and then gets a new .cfg.
    ''' </summary>
    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        If System.IO.File.Exists(OpenFileDialog1.FileName & ".cfg") = True Then SaveFileSettings(OpenFileDialog1.FileName & ".cfg")
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then 'Open dialog and check if user clicked OK
            If System.IO.File.Exists(OpenFileDialog1.FileName & ".cfg") = True Then 'Checks if config file exists.
                LoadFileSettings(OpenFileDialog1.FileName & ".cfg")
                If IsBFWFont = True Then LoadFont(OpenFileDialog1.FileName) Else LoadFontB(OpenFileDialog1.FileName) 'Load Font
            Else
                If Dialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then 'Load Dialog1 to set Bmp dimensions
                    If IsBFWFont = True Then LoadFont(OpenFileDialog1.FileName) Else LoadFontB(OpenFileDialog1.FileName)
                    SaveFileSettings(OpenFileDialog1.FileName & ".cfg") 'Save new config file for Bmp file
                End If
            End If
            PictureBox1.Refresh()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PictureBox1.Refresh() 'Refresh PictureBox
    End Sub

    ''' <summary>
    ''' Fills the box with the background colour, adds the scaled background image and optional
    ''' clip, then walks the current block placing glyphs left to right, starting a new line at each
    ''' CR or near the right edge. XDraw and YDraw count unzoomed font pixels and are multiplied by
    ''' ZoomFac only when a destination rectangle is built.
    ''' </summary>
    Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        ' Without glyphs nothing is drawn, not even the background.
        If FontSize = 0 Then Exit Sub
        ' The clone lets MakeTransparent alter only the drawn copy, leaving FontBmp untouched for
        ' the pixel read below.
        Dim DestRect As Rectangle, NewFontBmp As Bitmap = CType(FontBmp.Clone, Bitmap) 'Destination Rectangle
        Dim CurChar As Integer, XDraw As Integer = XOffset, YDraw As Integer = YOffset, InBrush As SolidBrush, ClipRect As Rectangle, CurChars() As Char = TextData(Block).ToCharArray, InPen As New Pen(ClipRectColor) 'CurChar=Current Character to draw.
        ' Unless overridden, the background colour is the font image's bottom-left pixel.
        If OverrideBackColor = True Then InBrush = New SolidBrush(BackgroundColor) Else InBrush = New SolidBrush(FontBmp.GetPixel(0, FontBmp.Height - 1)) 'Background Color of InBrush
        If ForceTransparency = True Then NewFontBmp.MakeTransparent(InBrush.Color)
        With e.Graphics
            .FillRectangle(InBrush, 0, 0, PictureBox1.Width * ZoomFac, PictureBox1.Height * ZoomFac)

            If UsesBackground = True Then 'Background and colors.
                Dim BGRect As New Rectangle(0, 0, BackGround.Width * ZoomFac, BackGround.Height * ZoomFac)
                If ShowBackground = True Then .DrawImage(BackGround, BGRect)
            End If
            ' The clip frame sits one pixel outside the zoomed text area on every side: XOffset
            ' 10, ClipWidth 100 and ZoomFac 2 give X 19 and Width 202. DrawRectangle covers Width
            ' plus one pixels, so the outline is drawn one smaller to stay inside the clip.
            ClipRect = New Rectangle((XOffset * ZoomFac) - 1, (YOffset * ZoomFac) - 1, (ClipWidth * ZoomFac) + 2, (ClipHeight * ZoomFac) + 2)
            If EnableClipping = True Then .SetClip(ClipRect)
            If ShowClipRect = True Then .DrawRectangle(InPen, ClipRect.X, ClipRect.Y, ClipRect.Width - 1, ClipRect.Height - 1) 'Show ClipRect

            For i As Integer = 0 To TextData(Block).Length - 1
                CurChar = Convert.ToInt32(CurChars(i))
                Select Case CurChar
                    ' CR starts a new line; stored text always breaks with CR LF, so i is bumped
                    ' to skip the LF. A proportional line advances by the first glyph's height
                    ' minus 1 plus LineSpacing, so 16 and 2 give 17.
                    Case 13
                        XDraw = XOffset
                        If IsFixedWidth = True Then YDraw += CharFontHeight Else YDraw += FontRects(0).Height - 1 + LineSpacing
                        i += 1
                    ' Printable characters map through the table to a value minus ASCIIStart: with
                    ' "A" mapped to 41 hex and ASCIIStart 32, glyph 33 is drawn. A character
                    ' missing from the table gives 0, which after subtraction and the clamp draws
                    ' glyph 0; an index past the last glyph is advanced over like a space.
                    Case Is > 32
                        CurChar = IndexFromChar(CurChars(i)) - ASCIIStart
                        If CurChar < 0 Then CurChar = 0 'Min char = 0
                        If CurChar > FontSize - 1 Then
                            If IsFixedWidth = True Then XDraw += CharFontWidth Else XDraw += SpaceWidth
                        Else
                            ' Wraps when the glyph's zoomed right edge would reach past 16 pixels
                            ' short of the box width.
                            If ((XDraw + FontRects(CurChar).Width) * ZoomFac) > PictureBox1.Width - 16 Then
                                XDraw = XOffset
                                If IsFixedWidth = True Then YDraw += CharFontHeight Else YDraw += FontRects(0).Height - 1 + LineSpacing
                            End If
                            ' The glyph lands one font pixel below YDraw.
                            DestRect = New Rectangle(XDraw * ZoomFac, (YDraw + 1) * ZoomFac, FontRects(CurChar).Width * ZoomFac, FontRects(CurChar).Height * ZoomFac)
                            .DrawImage(NewFontBmp, DestRect, FontRects(CurChar), GraphicsUnit.Pixel)
                            If IsFixedWidth = True Then XDraw += CharFontWidth Else XDraw += FontRects(CurChar).Width + LetterSpacing
                        End If
                    ' Space, tab, a lone LF and other codes up to 32 advance by the space width
                    ' without drawing.
                    Case Else
                        If IsFixedWidth = True Then XDraw += CharFontWidth Else XDraw += SpaceWidth
                End Select
            Next
        End With
        NewFontBmp.Dispose() : InBrush.Dispose() : InPen.Dispose()
    End Sub 'PaintEventArgs

    ''' <summary>
    ''' Stores the current font path and Dialog2's saved position in the global settings file, read
    ''' back by LoadAppSettings at startup.
    ''' </summary>
    Public Sub SaveAppSettings() 'Saves app settings and creates a config file.
        Dim outstream1 As New System.IO.StreamWriter(My.Application.Info.DirectoryPath & "\TheCheat.cfg")
        If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\TheCheat.cfg") = True Then
            outstream1.Write(OpenFileDialog1.FileName & ",") : outstream1.Write(Dialog2X & ",") : outstream1.Write(Dialog2Y)
        Else
            MessageBox.Show("Could not create global settings file.")
        End If
        outstream1.Dispose()
    End Sub
    ''' <summary>
    ''' Reads the same three fields back by position; a missing file or short line leaves the
    ''' remaining values unchanged. The font path restored here decides which per-font .cfg
    ''' Form1_Load then loads.
    ''' </summary>
    Public Sub LoadAppSettings()
        If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\TheCheat.cfg") = True Then
            Dim myTextFieldParser As New _
                Microsoft.VisualBasic.FileIO.TextFieldParser(My.Application.Info.DirectoryPath & "\TheCheat.cfg") 'Same Comma deligated file parser as above.
            myTextFieldParser.TextFieldType = FileIO.FieldType.Delimited
            myTextFieldParser.SetDelimiters(",")
            Dim currentRow() As String = myTextFieldParser.ReadFields
            myTextFieldParser.Dispose()
            If currentRow.GetUpperBound(0) < 0 Then Exit Sub
            OpenFileDialog1.FileName = currentRow(0)
            If currentRow.GetUpperBound(0) < 1 Then Exit Sub
            Dialog2X = currentRow(1)
            If currentRow.GetUpperBound(0) < 2 Then Exit Sub
            Dialog2Y = currentRow(2)
        End If
    End Sub

    ''' <summary>
    ''' On exit the current font's .cfg is always written, created if it did not exist, along with
    ''' the global settings.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        SaveFileSettings(OpenFileDialog1.FileName & ".cfg")
        SaveAppSettings()
    End Sub
    ''' <summary>
    ''' Order matters: defaults come from the dialogs' design values, the global file may then
    ''' change the font path, and that font's .cfg overrides the defaults before the font, table and
    ''' background load. The table can be read twice, once from the .cfg and once here, which only
    ''' re-reads the same file.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A relative default font path is resolved against the current directory so the .cfg name
        ' built from it is absolute.
        OpenFileDialog1.FileName = New IO.FileInfo(OpenFileDialog1.FileName).FullName
        Dialog2X = Dialog2.Top : Dialog2Y = Dialog2.Left 'Set To Dialog2 location
        LoadAppSettings() 'Loads Global Settings
        SpaceWidth = Dialog2.SpaceWidth.Value : LineSpacing = Dialog2.LineSpacing.Value : LetterSpacing = Dialog2.LetterSpacing.Value
        ASCIIStart = Dialog2.ASCIIStart.Value : XOffset = Dialog2.XOffset.Value : YOffset = Dialog2.YOffset.Value
        ClipWidth = Dialog2.ClipWidth.Value : ClipHeight = Dialog2.ClipHeight.Value : ZoomFac = Dialog2.ZoomFac.Value
        ClipRectColor = ColorDialog1.Color : BackgroundColor = ColorDialog2.Color : EnableClipping = Dialog2.EnableClipping.Checked
        ShowClipRect = Dialog2.ShowClipRect.Checked : ShowBackground = Dialog2.ShowBackground.Checked
        OverrideBackColor = Dialog2.OverrideBackColor.Checked : ForceTransparency = Dialog2.ForceTransparency.Checked
        ' Font type and cell size come from Dialog1's controls until a .cfg supplies them.
        IsBFWFont = Dialog1.CheckBox1.Checked : CharFontWidth = Dialog1.NumericUpDown1.Value : CharFontHeight = Dialog1.NumericUpDown2.Value 'Making Fonts Fixed-width.
        TableFile = OpenFileDialog4.FileName
        If System.IO.File.Exists(OpenFileDialog1.FileName & ".cfg") = True Then LoadFileSettings(OpenFileDialog1.FileName & ".cfg")
        If IsBFWFont = True Then LoadFont(OpenFileDialog1.FileName) Else LoadFontB(OpenFileDialog1.FileName) 'Loads the font.
        If System.IO.File.Exists(TableFile) = True Then LoadTable(TableFile) Else MessageBox.Show("Could not find table file: " & TableFile & ".")
        ' OpenFileDialog2.FileName holds the last background path, possibly just set from field 19
        ' of the .cfg.
        LoadBackgroundImage(New IO.FileInfo(OpenFileDialog2.FileName).FullName)
    End Sub

    ''' <summary>
    ''' Shows a message instead when the file is missing; UsesBackground turns True only after a
    ''' successful load.
    ''' </summary>
    Public Sub LoadBackgroundImage(ByVal filename As String)
        If System.IO.File.Exists(filename) = True Then
            ' The new image is read before the old one is released, so a bad file keeps the old one.
            Dim NewBackGround As New Bitmap(filename) : If UsesBackground = True Then BackGround.Dispose()
            BackGround = NewBackGround : UsesBackground = True : BackImage = filename 'Attempts to load file.
            PictureBox1.Refresh() 'Redraws background.
        Else
            MessageBox.Show("Cannot open file: " & vbCrLf & OpenFileDialog2.FileName)
        End If
    End Sub

    ''' <summary>
    ''' A grid font: whole CharFontWidth x CharFontHeight cells, read left to right, then top to bottom.
    ''' </summary>
    Public Sub LoadFontB(ByVal filename As String)
        If System.IO.File.Exists(filename) = False Then MessageBox.Show("Cannot open file: " & vbCrLf & filename) : Exit Sub
        ' FontRects is rebuilt from scratch; an image smaller than one cell yields FontSize 0 and
        ' an empty array.
        FontBmp = New Bitmap(filename)
        ' Integer division drops partial cells: a 128 by 64 image with 8 by 16 cells gives 16
        ' columns and 4 rows, 64 glyphs, and glyph 17 starts at (8, 16).
        Dim Columns As Integer = FontBmp.Width \ CharFontWidth
        FontSize = Columns * (FontBmp.Height \ CharFontHeight) : ReDim FontRects(FontSize - 1)
        For i As Integer = 0 To FontSize - 1
            FontRects(i) = New Rectangle((i Mod Columns) * CharFontWidth, (i \ Columns) * CharFontHeight, CharFontWidth, CharFontHeight)
        Next
    End Sub

    ''' <summary>
    ''' A BFW font: one strip of glyphs under a marker row. Row 0 holds marks in the colour of pixel
    ''' (0, 0); each glyph is the columns between two neighbouring marks, over the whole height.
    ''' </summary>
    Public Sub LoadFont(ByVal filename As String)
        If System.IO.File.Exists(filename) = False Then MessageBox.Show("Cannot open file: " & vbCrLf & filename) : Exit Sub
        FontBmp = New Bitmap(filename)
        ' Pixel (0, 0) is itself the first mark, so LastMark starts at 0 and the first glyph
        ' begins at column 1. Marks at columns 0, 6 and 13 give glyph 0 at X 1 with width 5 and
        ' glyph 1 at X 7 with width 6; columns after the last mark form no glyph, and two adjacent
        ' marks give a zero-width glyph.
        Dim Mark As Integer = FontBmp.GetPixel(0, 0).ToArgb, LastMark As Integer = 0 : FontSize = 0
        For x As Integer = 1 To FontBmp.Width - 1
            If FontBmp.GetPixel(x, 0).ToArgb = Mark Then
                ' FontRects grows one slot per mark; if no mark is found it keeps its old
                ' contents, but FontSize stays 0 so nothing is painted. Each rectangle starts at
                ' row 0, so the marker row is part of the glyph.
                ReDim Preserve FontRects(FontSize)
                FontRects(FontSize) = New Rectangle(LastMark + 1, 0, x - LastMark - 1, FontBmp.Height)
                FontSize += 1 : LastMark = x
            End If
        Next
    End Sub

    Sub LoadTable(ByVal filename As String)
        ' Each line has the form HEX=text. Lines without "=" are skipped. A font's config may
        ' name a table that is gone; it is left unread here and Form1_Load reports it.
        If System.IO.File.Exists(filename) = False Then Exit Sub
        Dim SplitLine() As String, Delim As Integer, LineTxt As String, InStream As New System.IO.StreamReader(filename, Encoding)
        ' Entries are rewritten from index 0, so a reload replaces the old table.
        TableSize = 0
        Try
            Do Until InStream.Peek() = -1
                LineTxt = InStream.ReadLine()
                Delim = LineTxt.IndexOf("=")
                If Delim <> -1 Then
                    ReDim Preserve Table(TableSize)
                    SplitLine = Split(LineTxt, "=", 2)
                    If SplitLine.GetUpperBound(0) = 1 Then
                        ' Bytes is the digit count halved and rounded: 8140 gives 2, and a
                        ' three-digit key gives 1.5, rounded to 2.
                        Table(TableSize).Bytes = CType(SplitLine(0).Length / 2, UShort)
                        ' A key that is not valid hex throws; the Finally still closes the reader,
                        ' the exception reaches the caller, and TableSize keeps counting only
                        ' finished entries.
                        Table(TableSize).Value = CType(Convert.ToInt32(SplitLine(0), 16), UInteger)
                        Table(TableSize).Str = SplitLine(1)
                        TableSize += 1
                    End If
                End If
            Loop
        Finally
            InStream.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Linear search for an exact text match; the first matching entry wins, and 0 comes back when
    ''' none matches. With no return type declared the result is an Object, which the paint handler
    ''' uses in integer arithmetic.
    ''' </summary>
    Function IndexFromChar(ByVal CurChar As String)
        Dim ret As Integer = 0 : For i As Integer = 0 To TableSize - 1
            If CurChar = Table(i).Str Then ret = Table(i).Value : Exit For
        Next : Return ret
    End Function

    ''' <summary>
    ''' The chosen path becomes BackImage, which SaveFileSettings writes as field 19, so this
    ''' background comes back with the font's .cfg.
    ''' </summary>
    Private Sub LoadBackgroundToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadBackgroundToolStripMenuItem.Click
        If OpenFileDialog2.ShowDialog() = Windows.Forms.DialogResult.OK Then 'Open dialog and check if user clicked OK
            If System.IO.File.Exists(OpenFileDialog2.FileName) = True Then 'Checks if file exists.
                BackImage = OpenFileDialog2.FileName
                LoadBackgroundImage(OpenFileDialog2.FileName)
                PictureBox1.Refresh()
            Else
                MessageBox.Show("Cannot open file: " & vbCrLf & OpenFileDialog2.FileName)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Splits a text file into blocks: a line containing &lt;END&gt; closes the current block and
    ''' starts an empty one, dropping the rest of that line, &lt;LINE&gt; tags are removed, and
    ''' blank lines are skipped only while the current block is still empty. Each kept line gets CR
    ''' LF, so the lines &lt;LINE&gt;Hi, &lt;END&gt;, a blank line and Bye yield the blocks Hi and
    ''' Bye.
    ''' </summary>
    Private Sub LoadTextFromFile(ByVal filename As String)
        ' The encoding comes from Dialog4, which FromFileToolStripMenuItem_Click shows first.
        Dim InStream As New System.IO.StreamReader(filename, Dialog4.Encoding)
        ' Block is reset to 0 so TextBox1 shows the first block even when BlockNum is already 1
        ' and raises no ValueChanged.
        Dim ThisLine As String = "" : Dim BuffCounter As Integer = 0 : Block = 0 'Thisline=Current line in parsing text.
        Dim StartBlock As String = "<LINE>", EndBlock As String = "<END>" : ReDim TextData(0) : TextData(0) = ""
        Do Until InStream.Peek() = -1
            ThisLine = InStream.ReadLine()
            If TextData(BuffCounter) = "" And ThisLine = "" Then

            ElseIf ThisLine.Contains(EndBlock) = True Then
                ' A trailing <END> leaves an empty final block, which BlockNum.Maximum still
                ' counts.
                BuffCounter += 1 : ReDim Preserve TextData(BuffCounter) : TextData(BuffCounter) = ""
            Else
                If ThisLine.Contains(StartBlock) = True Then ThisLine = ThisLine.Replace(StartBlock, "")
                TextData(BuffCounter) = TextData(BuffCounter) & ThisLine & vbCrLf
            End If
        Loop
        ' The spinner goes back to the first block. Setting TextBox1.Text raises TextChanged, which
        ' stores the text back into the block and repaints.
        BlockNum.Maximum = BuffCounter + 1 : BlockNum.Value = 1 : TextBox1.Text = TextData(Block)
        InStream.Dispose()
    End Sub

    ''' <summary>
    ''' Stores the edited text in the current block after turning every lone LF into CR LF, the
    ''' break form the paint loop expects, then repaints.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        TextData(Block) = TextBox1.Text.Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf) : PictureBox1.Refresh()
        ' One exact phrase opens Dialog3 and then replaces the text, which raises this handler
        ' again.
        If TextBox1.Text = "come on fhqwhgads" Then Dialog3.ShowDialog() : TextBox1.Text = "Powered by TheCheat" : PictureBox1.Refresh()
    End Sub

    Private Sub FromFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FromFileToolStripMenuItem.Click
        If OpenFileDialog3.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If System.IO.File.Exists(OpenFileDialog3.FileName) = True Then
                ' The file is read only after the Dialog4 encoding choice is confirmed.
                If Dialog4.ShowDialog() = Windows.Forms.DialogResult.OK Then LoadTextFromFile(OpenFileDialog3.FileName) : PictureBox1.Refresh()
            Else
                MessageBox.Show("Cannot open file: " & vbCrLf & OpenFileDialog3.FileName)
            End If
        End If
    End Sub

    Private Sub ReadmeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReadmeToolStripMenuItem.Click
        Shell("Notepad.exe readme.txt", AppWinStyle.NormalFocus) 'Opens readme.txt in notepad.
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox1.ShowDialog() 'Loads the AboutBox1.
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dialog2.Show()
    End Sub

    Private Sub VScrollBar1_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VScrollBar1.Scroll
        ' Moves the picture up by one hundredth of its overflow per scroll unit: a 1000-pixel box
        ' in a 400-pixel panel moves 6 pixels per unit, and at value 100 its bottom meets the
        ' panel's bottom.
        PictureBox1.Top = -((PictureBox1.Height - Panel1.Height) / 100) * VScrollBar1.Value 'Moves PictureBox as one whole movement.
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closing the form writes a new .cfg for the current font, so deletion lasts only until then.
    ''' </summary>
    Private Sub DelConfig_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DelConfig.Click
        If System.IO.File.Exists(OpenFileDialog1.FileName & ".cfg") = True Then
            If System.Windows.Forms.MessageBox.Show("Delete " & OpenFileDialog1.FileName & ".cfg?", "File Delete", System.Windows.Forms.MessageBoxButtons.YesNo) = System.Windows.Forms.DialogResult.Yes Then Kill(OpenFileDialog1.FileName & ".cfg")
        Else
            System.Windows.Forms.MessageBox.Show("File not found: " & OpenFileDialog1.FileName & ".cfg")
        End If
    End Sub

    ''' <summary>
    ''' Cut and Paste change TextBox1.Text and so pass through TextChanged, which stores the block
    ''' and repaints.
    ''' </summary>
    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click
        TextBox1.Cut()
    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        TextBox1.Copy()
    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click
        TextBox1.Paste()
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        TextBox1.SelectAll()
    End Sub

    ''' <summary>
    ''' Encoding is set before LoadTable so the new table is decoded with it, and TableFile is
    ''' recorded for the next SaveFileSettings.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        If OpenFileDialog4.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If System.IO.File.Exists(OpenFileDialog4.FileName) = True Then
                If Dialog4.ShowDialog() = Windows.Forms.DialogResult.OK Then Encoding = Dialog4.Encoding : TableFile = OpenFileDialog4.FileName : LoadTable(OpenFileDialog4.FileName) : PictureBox1.Refresh()
            Else
                MessageBox.Show("Cannot open file: " & OpenFileDialog4.FileName)
            End If
        End If
    End Sub

    ''' <summary>
    ''' BlockNum counts from 1 while Block indexes TextData from 0. Showing the block's text raises
    ''' TextChanged, which stores it back with normalized breaks.
    ''' </summary>
    Private Sub BlockNum_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BlockNum.ValueChanged
        Block = BlockNum.Value - 1 : TextBox1.Text = TextData(Block) : PictureBox1.Refresh()
    End Sub

End Class
