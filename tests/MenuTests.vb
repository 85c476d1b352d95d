''' <summary>
''' Drives Form1's menu items after StartOnGrid has opened the grid font. Each test checks one
''' item's effect on the preview, the text box, an outside program, or a dialog. Dialogs that a menu
''' item shows modally are answered by actions queued with Answer before the click.
''' </summary>
Public Class MenuTests
    Inherits FormTest

    <Fact>
    Public Sub LoadBackgroundShowsTheImage()
        ' At 20 by 20 the image covers (5,5) but not (30,30).
        Dim image As String = MakeImage("back.png", 20, 20, Tuple.Create(New Rectangle(0, 0, 20, 20), Color.Yellow))
        Run(Sub()
                StartOnGrid()
                Answer(PickFile(image))
                Forms.Form1.LoadBackgroundToolStripMenuItem.PerformClick()
                Assert.Equal(image, Forms.Form1.BackImage)
                ' Past the new image the fill shows: the font's bottom-left pixel, blue.
                Assert.Equal({Color.Yellow.ToArgb, Color.Blue.ToArgb}, {Preview().GetPixel(5, 5).ToArgb, Preview().GetPixel(30, 30).ToArgb})
            End Sub)
    End Sub

    <Fact>
    Public Sub EditMenuCutsCopiesPastesAndSelectsAll()
        Run(Sub()
                StartOnGrid()
                Forms.Form1.TextBox1.Text = "AB"
                ' This item acts as Select All: both characters end up selected.
                Forms.Form1.ToolStripMenuItem4.PerformClick()
                Assert.Equal(2, Forms.Form1.TextBox1.SelectionLength)
                Forms.Form1.CopyToolStripMenuItem.PerformClick()
                Forms.Form1.CutToolStripMenuItem.PerformClick()
                Assert.Equal("", Forms.Form1.TextBox1.Text)
                ' Copy and then Cut both leave "AB" on the clipboard and the box empty, so two
                ' pastes give "ABAB".
                Forms.Form1.PasteToolStripMenuItem.PerformClick()
                Forms.Form1.PasteToolStripMenuItem.PerformClick()
                Assert.Equal("ABAB", Forms.Form1.TextBox1.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub ReadmeOpensReadmeTxtInNotepad()
        ' A script named Notepad.exe is put first on PATH. It writes the argument it was started
        ' with into seen, so the test can see what the menu asked to open.
        Dim seen As String = IO.Path.Combine(Dir, "seen"), notepad As String = IO.Path.Combine(Dir, "Notepad.exe"), path As String = Environment.GetEnvironmentVariable("PATH")
        IO.File.WriteAllText(notepad, "#!/bin/sh" & vbLf & "echo ""$1"" > """ & seen & """" & vbLf)
        ' The script runs only if it is executable.
        Process.Start("chmod", "+x " & notepad).WaitForExit()
        Environment.SetEnvironmentVariable("PATH", Dir & ":" & path)
        Try
            Run(Sub()
                    StartOnGrid()
                    Forms.Form1.ReadmeToolStripMenuItem.PerformClick()
                End Sub)
            Dim waited As Integer = 0
            ' The script runs in another process, so the test polls for seen: at most 101 waits of
            ' 100 ms, about ten seconds.
            Do Until IO.File.Exists(seen) OrElse waited > 100 : Threading.Thread.Sleep(100) : waited += 1 : Loop
        Finally
            ' PATH is put back even when Run throws, so later tests start programs normally.
            Environment.SetEnvironmentVariable("PATH", path)
        End Try
        Assert.Equal("readme.txt", IO.File.ReadAllText(seen).Trim())
        ' The path is relative, so readme.txt is looked for in the output folder that FormTest
        ' makes current.
        Assert.True(IO.File.Exists("readme.txt"))
    End Sub

    <Fact>
    Public Sub AboutShowsTitleAndVersion()
        Dim shown As String() = Nothing
        Run(Sub()
                StartOnGrid()
                ' The About box is read while it is still open, then closed with its own OK
                ' button.
                Answer(Sub(f)
                           Dim about As TheCheat.AboutBox1 = DirectCast(f, TheCheat.AboutBox1)
                           shown = {about.Text, about.LabelProductName.Text, about.LabelVersion.Text}
                           about.OKButton.PerformClick()
                       End Sub)
                Forms.Form1.AboutToolStripMenuItem.PerformClick()
            End Sub)
        Assert.Equal({"About TheCheat", "TheCheat", "Version 1.0.0.0"}, shown)
    End Sub

    <Fact>
    Public Sub HiddenWordsShowDialog3()
        Dim answered As Form = Nothing
        Run(Sub()
                StartOnGrid()
                ' Queued first because setting the text below shows Dialog3 modally.
                Answer(Sub(f)
                           answered = f
                           Click("OK")(f)
                       End Sub)
                Forms.Form1.TextBox1.Text = "come on fhqwhgads"
                ' Once Dialog3 closes, the box holds the replacement text, not the typed words.
                Assert.Equal("Powered by TheCheat", Forms.Form1.TextBox1.Text)
            End Sub)
        Assert.IsType(Of TheCheat.Dialog3)(answered)
    End Sub
End Class
