Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Test helpers: one thread for every window, the modal windows that a handler opens read and
''' closed from a Timer, and files the tests make.
''' </summary>
Friend Module Ui
    Private ReadOnly work As New BlockingCollection(Of Action)
    Private ReadOnly worker As Thread = StartWorker()
    Private ReadOnly openLog As String = StubsOnPath()

    Private Function StartWorker() As Thread
        Dim t As New Thread(Sub()
                                For Each a As Action In work.GetConsumingEnumerable()
                                    a()
                                Next
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return t
    End Function

    ''' <summary>Runs body on the window thread and throws what it throws.</summary>
    Sub OnUi(body As Action)
        Dim err As Exception = Nothing
        Using done As New ManualResetEventSlim()
            work.Add(Sub()
                         Try
                             body()
                         Catch ex As Exception
                             err = ex
                         End Try
                         done.Set()
                     End Sub)
            done.Wait()
        End Using
        If err IsNot Nothing Then ExceptionDispatchInfo.Capture(err).Throw()
    End Sub

    ''' <summary>Clears the saved settings, so that Main_Load restores its defaults.</summary>
    Sub ClearSettings()
        Try
            DeleteSetting("RCKP")
        Catch ex As ArgumentException
        End Try
        RCKPro.My.MySettings.Default.tab = 0
    End Sub

    ''' <summary>A Main as My.Forms makes it, shown, so Main_Load has run.</summary>
    Function NewMain(Optional clear As Boolean = True) As RCKPro.Main
        If clear Then ClearSettings()
        Dim m As New RCKPro.Main()
        m.Show()
        Application.DoEvents()
        Return m
    End Function

    ''' <summary>A shown Main whose registry holds only these settings (section, name, value, …).</summary>
    Function MainWith(ParamArray settings As String()) As RCKPro.Main
        ClearSettings()
        For i As Integer = 0 To settings.Length - 1 Step 3
            SaveSetting("RCKP", settings(i), settings(i + 1), settings(i + 2))
        Next
        Return NewMain(clear:=False)
    End Function

    ''' <summary>A Main that saves into dest (保存場所を選ぶ), Exif copying off, with more settings.</summary>
    Function MainSavingTo(dest As String, ParamArray more As String()) As RCKPro.Main
        Return MainWith({"Step2", "opt1", "3", "Step2", "opt3", dest, "step5", "Exif", "2"}.Concat(more).ToArray())
    End Function

    ''' <summary>
    ''' Runs act and describes each modal window it opens: its type, title, message and the texts
    ''' of its controls. answer ends the window (default: Close).
    ''' </summary>
    Function Modals(act As Action, Optional answer As Action(Of Form) = Nothing) As List(Of String)
        Dim seen As New List(Of String)
        Dim t As New System.Windows.Forms.Timer With {.Interval = 30}
        Dim handled As New HashSet(Of Form)
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal AndAlso x.Visible AndAlso Not handled.Contains(x)).ToList()
                                   handled.Add(f)
                                   seen.Add(Describe(f))
                                   If answer Is Nothing Then f.Close() Else answer(f)
                               Next
                           End Sub
        t.Start()
        Try
            act()
        Finally
            t.Dispose()
        End Try
        Return seen
    End Function

    ''' <summary>Clicks the form's button with that text, or closes the form when it has none.</summary>
    Sub Press(f As Form, text As String)
        Dim b As Button = f.Controls.OfType(Of Button)().FirstOrDefault(Function(x) x.Text = text)
        If b Is Nothing Then f.Close() Else b.PerformClick()
    End Sub

    Function Describe(f As Form) As String
        Dim parts As New List(Of String) From {f.GetType().Name, f.Text}
        For Each field As FieldInfo In f.GetType().GetFields(BindingFlags.NonPublic Or BindingFlags.Instance).Where(Function(x) x.FieldType Is GetType(String))
            parts.Add(CStr(field.GetValue(f)))
        Next
        AddTexts(f, parts)
        Return String.Join("|", parts)
    End Function

    Private Sub AddTexts(c As Control, parts As List(Of String))
        For Each child As Control In c.Controls
            parts.Add(child.Text)
            AddTexts(child, parts)
        Next
    End Sub

    ''' <summary>Raises a control's event as Windows Forms does, through its On… method.</summary>
    Sub Raise(c As Control, onMethod As String, e As EventArgs)
        GetType(Control).GetMethod(onMethod, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, New Object() {e})
    End Sub

    ''' <summary>
    ''' Whether the program had xdg-open open target: stubs/xdg-open, put first on PATH, records it.
    ''' </summary>
    Function Opened(target As String) As Boolean
        For i As Integer = 1 To 100
            If File.Exists(openLog) AndAlso File.ReadAllLines(openLog).Contains(target) Then Return True
            Thread.Sleep(50)
        Next
        Return False
    End Function

    Private Function StubsOnPath() As String
        Dim stubs As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "..", "stubs"))
        Environment.SetEnvironmentVariable("PATH", stubs & Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
        Dim log As String = Path.Combine(Path.GetTempPath(), "rckp-test-xdg-open.log")
        Environment.SetEnvironmentVariable("XDG_OPEN_LOG", log)
        Return log
    End Function

    ''' <summary>Drops files on ListBox1 through the program's own DragDrop handler.</summary>
    Sub Drop(m As RCKPro.Main, ParamArray files As String())
        Dim data As New DataObject(DataFormats.FileDrop, files)
        Raise(m.ListBox1, "OnDragDrop", New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
    End Sub

    ''' <summary>Puts an Exif DateTimeOriginal (0x9003) into a JPEG, as a camera's APP1 segment.</summary>
    Function WithExifDate(file As String, taken As String) As String
        Dim tiff As Byte() = {&H49, &H49, &H2A, 0, 8, 0, 0, 0,
                              1, 0, &H69, &H87, 4, 0, 1, 0, 0, 0, 26, 0, 0, 0, 0, 0, 0, 0,
                              1, 0, 3, &H90, 2, 0, 20, 0, 0, 0, 44, 0, 0, 0, 0, 0, 0, 0}
        Dim payload As Byte() = Text.Encoding.ASCII.GetBytes("Exif" & vbNullChar & vbNullChar).Concat(tiff).Concat(Text.Encoding.ASCII.GetBytes(taken & vbNullChar)).ToArray()
        Dim app1 As Byte() = {&HFF, &HE1, CByte((payload.Length + 2) \ 256), CByte((payload.Length + 2) Mod 256)}
        Dim jpg As Byte() = System.IO.File.ReadAllBytes(file)
        System.IO.File.WriteAllBytes(file, jpg.Take(2).Concat(app1).Concat(payload).Concat(jpg.Skip(2)).ToArray())
        Return file
    End Function

    ''' <summary>A new empty folder for one test.</summary>
    Function NewFolder() As String
        Dim d As String = Path.Combine(Path.GetTempPath(), "rckp-test-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(d)
        Return d
    End Function

    ''' <summary>Writes a w×h picture in the format of the file's extension.</summary>
    Function MakeImage(file As String, w As Integer, h As Integer) As String
        Using b As New Bitmap(w, h)
            Using g As Graphics = Graphics.FromImage(b)
                g.Clear(Color.SteelBlue)
                g.FillEllipse(Brushes.Orange, 0, 0, w \ 2, h \ 2)
            End Using
            Dim format As Imaging.ImageFormat = Imaging.ImageFormat.Jpeg
            Select Case Path.GetExtension(file).ToLower()
                Case ".png" : format = Imaging.ImageFormat.Png
                Case ".bmp" : format = Imaging.ImageFormat.Bmp
            End Select
            b.Save(file, format)
        End Using
        Return file
    End Function
End Module
