<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Opens ImgConv as the program does, answers its modal dialogs from a timer that ticks inside
''' their message loop, and raises the events that only a person can.
''' </summary>
Public MustInherit Class Window
    Implements IDisposable

    Protected ReadOnly form As New ImgConv()
    ''' <summary>A new folder with cat.png (80 x 60, red) and dog.jpg (40 x 40, blue).</summary>
    Protected ReadOnly folder As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString())
    Protected ReadOnly today As String = Date.Today.ToString("dd-MM-yyyy")

    Protected Sub New()
        IO.Directory.CreateDirectory(folder)
        MakeImage("cat.png", 80, 60, Color.Red, Imaging.ImageFormat.Png)
        MakeImage("dog.jpg", 40, 40, Color.Blue, Imaging.ImageFormat.Jpeg)
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Close()
        IO.Directory.Delete(folder, True)
    End Sub

    Protected Function Path(ByVal name As String) As String
        Return IO.Path.Combine(folder, name)
    End Function

    Private Sub MakeImage(ByVal name As String, ByVal width As Integer, ByVal height As Integer, ByVal fill As Color, ByVal format As Imaging.ImageFormat)
        Using img As New Bitmap(width, height), g As Graphics = Graphics.FromImage(img)
            g.Clear(fill)
            img.Save(Path(name), format)
        End Using
    End Sub

    ''' <summary>Replies once the picked dialog has been open for the given number of 50 ms ticks.</summary>
    Private Sub Answer(ByVal pick As Func(Of Form, Boolean), ByVal reply As Action(Of Form), Optional ByVal ticks_open As Integer = 1)
        Dim ticker As New Timer With {.Interval = 50}
        AddHandler ticker.Tick, Sub()
                                    Dim dialog As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(pick)
                                    If dialog Is Nothing Then Return
                                    ticks_open -= 1
                                    If ticks_open > 0 Then Return
                                    ticker.Dispose()
                                    reply(dialog)
                                End Sub
        ticker.Start()
    End Sub

    ''' <summary>Clicks Open Files and picks the named files of the folder in the dialog.</summary>
    Protected Sub OpenFiles(ByVal ParamArray names() As String)
        Answer(Function(f) f.Text = "Select Image Files",
               Sub(dialog)
                   ' As a person does: wait for the dialog to fill its list (Mono's hangs if it
                   ' changes folder while the list is filling), go to the folder, then name the
                   ' files in it.
                   Dim file_name As ComboBox = dialog.Controls.OfType(Of ComboBox)().First(Function(c) c.Text = """.""")
                   Dim open As Button = dialog.Controls.OfType(Of Button)().First(Function(c) c.Text = "Open")
                   file_name.Text = folder
                   open.PerformClick()
                   file_name.Text = String.Join(" ", names.Select(Function(n) """" & n & """"))
                   open.PerformClick()
               End Sub,
               20)
        form.open_files_btn.PerformClick()
    End Sub

    ''' <summary>Clicks the button, closes the message box that follows and returns its text.</summary>
    Protected Function Message(ByVal button As Button) As String
        Dim text As String = Nothing
        Answer(Function(f) f.GetType().Name = "MessageBoxForm",
               Sub(box)
                   text = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)
                   box.Close()
               End Sub)
        button.PerformClick()
        Return text
    End Function

    ''' <summary>Calls a control's protected On... method, which raises the event as user input does.</summary>
    Protected Shared Sub Raise(ByVal target As Control, ByVal method As String, ByVal args As EventArgs)
        target.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {args.GetType()}, Nothing).Invoke(target, {args})
    End Sub

    Protected Function Field(ByVal name As String) As Object
        Return GetType(ImgConv).GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(form)
    End Function
End Class
