''' <summary>
''' Checks how the program starts and how it keeps settings. Each font has a .cfg beside its image,
''' and TheCheat.cfg sits in the working folder; Exit writes them, and the next start or
''' LoadFileSettings reads them. Each Run makes fresh forms, so two Runs in one test stand for two
''' starts of the program.
''' </summary>
Public Class SettingsTests
    Inherits FormTest

    <Fact>
    Public Sub ProgramStartsOnTheDefaultForm1()
        Dim started As Boolean = False
        Run(Sub()
                ' Runs in Application.Run's message loop. Once Form1 is visible, it records
                ' whether Form1 is the default instance and closes it, which ends the loop.
                Dim idle As EventHandler = Sub()
                                               Dim main As Form = Application.OpenForms.OfType(Of TheCheat.Form1).FirstOrDefault()
                                               If main Is Nothing OrElse Not main.Visible Then Exit Sub
                                               started = main Is Forms.Form1
                                               main.Close()
                                           End Sub
                AddHandler Application.Idle, idle
                Try
                    ' Starts the program through My.Application with no arguments, the way Sub
                    ' Main would.
                    TheCheat.My.MyProject.Application.Run({})
                Finally
                    ' Removed even if Run throws, so the handler cannot fire in a later loop.
                    RemoveHandler Application.Idle, idle
                End Try
            End Sub)
        Assert.True(started)
    End Sub

    <Fact>
    Public Sub ExitWritesCfgsThatTheNextStartRestores()
        Run(Sub()
                Forms.Form1.Show()
                Forms.Form1.Button2.PerformClick()
                ' Changing Dialog2's spin box is what sets Form1.SpaceWidth, as the second start
                ' shows.
                Forms.Dialog2.SpaceWidth.Value = 7
                Forms.Dialog2.Location = New Point(50, 60)
                Forms.Form1.ExitToolStripMenuItem.PerformClick()
            End Sub)
        ' sffont.gif is the font used when no TheCheat.cfg names one.
        Assert.True(IO.File.Exists("sffont.gif.cfg"))
        ' Fresh forms, so the values below can only come from the files that Exit wrote.
        Run(Sub()
                Forms.Form1.Show()
                Assert.Equal({7, 50, 60}, {Forms.Form1.SpaceWidth, Forms.Form1.Dialog2X, Forms.Form1.Dialog2Y})
                Assert.Equal(7D, Forms.Dialog2.SpaceWidth.Value)
            End Sub)
    End Sub

    <Fact>
    Public Sub ShorterCfgKeepsTheValuesItLacks()
        Dim cfg As String = IO.Path.Combine(Dir, "short.cfg")
        Run(Sub()
                StartOnGrid()
                ' Two fields set space width 9 and line spacing 2. Letter spacing 1 and ASCII
                ' Start 64 stay as StartOnGrid's .cfg left them.
                IO.File.WriteAllText(cfg, "9,2")
                Forms.Form1.LoadFileSettings(cfg)
                Assert.Equal({9, 2, 1, 64}, {Forms.Form1.SpaceWidth, Forms.Form1.LineSpacing, Forms.Form1.LetterSpacing, Forms.Form1.ASCIIStart})
                ' Without a code page, the table is read again with the encoding in use.
                Forms.Form1.Encoding = Text.Encoding.GetEncoding(1252)
                ' 22 fields, the full set but for the trailing code page.
                IO.File.WriteAllText(cfg, "3,1,1,64,16,8,128,24,1,-65281,-1,False,False,True,False,False,False,4,4,sfframe.gif,False,ascii.tbl")
                Forms.Form1.LoadFileSettings(cfg)
                Assert.Equal(1252, Forms.Form1.Encoding.CodePage)
            End Sub)
    End Sub

    <Fact>
    Public Sub DeleteConfigAsksFirstAndSaysWhenThereIsNone()
        Dim said As New List(Of String), font As String = Nothing
        Run(Sub()
                font = StartOnGrid()
                ' No keeps the file.
                Answer(Message(said, "No"))
                Forms.Form1.DelConfig.PerformClick()
                Assert.True(IO.File.Exists(font & ".cfg"))
                ' The queue carries over between clicks. Yes answers this click's question, and OK
                ' answers the File not found message of the third click, which asks nothing first.
                Answer(Message(said, "Yes"), Message(said, "OK"))
                Forms.Form1.DelConfig.PerformClick()
                Assert.False(IO.File.Exists(font & ".cfg"))
                Forms.Form1.DelConfig.PerformClick()
            End Sub)
        Assert.Equal({"Delete " & font & ".cfg?", "Delete " & font & ".cfg?", "File not found: " & font & ".cfg"}, said)
    End Sub
End Class
