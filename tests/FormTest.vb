<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Base of the tests. The program keeps its default form instances per thread, so Run starts each
''' use of the program on a thread of its own, with fresh forms, in the output folder that holds the
''' default files. Modal dialogs are answered from the idle loop of their own message loop.
''' </summary>
Public MustInherit Class FormTest
    Implements IDisposable
    Protected ReadOnly Dir As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())

    Protected Sub New()
        IO.Directory.CreateDirectory(Dir)
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each cfg As String In IO.Directory.GetFiles(Environment.CurrentDirectory, "*.cfg") : IO.File.Delete(cfg) : Next
        IO.Directory.Delete(Dir, True)
    End Sub

    Friend Shared ReadOnly Property Forms As TheCheat.My.MyProject.MyForms
        Get
            Return TheCheat.My.MyProject.Forms
        End Get
    End Property

    Private Shared ReadOnly Pending As New List(Of EventHandler)

    Protected Shared Sub Run(ByVal body As Action)
        Dim failure As Exception = Nothing
        Dim t As New Threading.Thread(Sub()
                                          Try
                                              body()
                                          Catch ex As Exception
                                              failure = ex
                                          End Try
                                          For Each idle As EventHandler In Pending : RemoveHandler Application.Idle, idle : Next
                                          Pending.Clear()
                                          For Each f As Form In Application.OpenForms.Cast(Of Form).ToList() : f.Dispose() : Next
                                      End Sub)
        t.SetApartmentState(Threading.ApartmentState.STA) : t.Start() : t.Join()
        If failure IsNot Nothing Then Throw New Exception(failure.ToString(), failure)
    End Sub

    ''' <summary>Answers the modal forms that open next, in turn; each answer closes its form.</summary>
    Protected Shared Sub Answer(ByVal ParamArray answers() As Action(Of Form))
        Dim queue As New Queue(Of Action(Of Form))(answers), last As Form = Nothing, idle As EventHandler = Nothing
        idle = Sub()
                   Dim f As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(o) o.Modal AndAlso o.Visible)
                   If f Is Nothing OrElse f Is last Then Exit Sub
                   last = f
                   If queue.Count = 1 Then RemoveHandler Application.Idle, idle
                   queue.Dequeue()(f)
               End Sub
        AddHandler Application.Idle, idle : Pending.Add(idle)
    End Sub

    Protected Shared Function Click(ByVal text As String) As Action(Of Form)
        Return Sub(f) f.Controls.OfType(Of Button).First(Function(b) b.Text = text).PerformClick()
    End Function

    ''' <summary>
    ''' Types a path into the file dialog and opens it. Mono's file dialog makes thumbnails of the
    ''' folder's images on a thread that waits for the dialog while it holds a lock that Open takes
    ''' too, so that thread is stopped first, with the dialog's messages pumped until the lock is free.
    ''' </summary>
    Protected Shared Function PickFile(ByVal path As String) As Action(Of Form)
        Return Sub(f)
                   Const Hidden As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                   Dim view As ListView = f.Controls.OfType(Of ListView).First(), creator As Object = view.GetType().GetField("thumbCreator", Hidden).GetValue(view)
                   If creator IsNot Nothing Then
                       Dim lock As Object = creator.GetType().GetField("lockobject", Hidden).GetValue(creator)
                       Do Until Threading.Monitor.TryEnter(lock) : Application.DoEvents() : Loop
                       view.GetType().GetMethod("StopThumbnailCreation", Hidden).Invoke(view, Nothing)
                       Threading.Monitor.Exit(lock)
                   End If
                   f.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                   Click("Open")(f)
               End Sub
    End Function

    ''' <summary>Keeps the text of the message box into said, then presses its button.</summary>
    Protected Shared Function Message(ByVal said As List(Of String), ByVal button As String) As Action(Of Form)
        Return Sub(f)
                   said.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                   Click(button)(f)
               End Sub
    End Function

    ''' <summary>Writes an image of the given size, filled with the given rectangles in their colours.</summary>
    Protected Function MakeImage(ByVal name As String, ByVal width As Integer, ByVal height As Integer, ByVal ParamArray fills() As Tuple(Of Rectangle, Color)) As String
        Dim path As String = IO.Path.Combine(Dir, name)
        Using bmp As New Bitmap(width, height), g As Graphics = Graphics.FromImage(bmp)
            For Each fill In fills : g.FillRectangle(New SolidBrush(fill.Item2), fill.Item1) : Next
            bmp.Save(path, Imaging.ImageFormat.Png)
        End Using
        Return path
    End Function

    ''' <summary>A grid font of three 4x4 cells: blue, red and green.</summary>
    Protected Function MakeGrid() As String
        Return MakeImage("grid.png", 12, 4, Tuple.Create(New Rectangle(0, 0, 4, 4), Color.Blue),
                               Tuple.Create(New Rectangle(4, 0, 4, 4), Color.Red), Tuple.Create(New Rectangle(8, 0, 4, 4), Color.Lime))
    End Function

    ''' <summary>
    ''' Starts the program on the last font, as TheCheat.cfg names it: the grid of MakeGrid, whose .cfg
    ''' keeps the defaults but for ASCII Start 64, so "A" is glyph 1, "B" glyph 2.
    ''' </summary>
    Protected Function StartOnGrid() As String
        Dim font As String = MakeGrid()
        IO.File.WriteAllText(font & ".cfg", "3,1,1,64,16,8,128,24,1,-65281,-1,False,False,True,False,False,False,4,4,sfframe.gif,False,ascii.tbl,65001")
        IO.File.WriteAllText("TheCheat.cfg", font & ",0,0")
        Forms.Form1.Show()
        Return font
    End Function

    ''' <summary>What the preview shows now.</summary>
    Protected Shared Function Preview() As Bitmap
        Dim box As PictureBox = Forms.Form1.PictureBox1, bmp As New Bitmap(box.Width, box.Height)
        box.DrawToBitmap(bmp, New Rectangle(0, 0, box.Width, box.Height))
        Return bmp
    End Function
End Class
