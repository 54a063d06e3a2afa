Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs Form1 in a folder of the test's own, works its controls as a user would and answers each
''' message box it opens with the next queued answer (OK when none is queued), keeping its text.
''' </summary>
Public NotInheritable Class FormDriver
    Implements IDisposable

    ''' <summary>An apts.txt of three airports, not in ICAO order, with their runway rows.</summary>
    Public Const Apts As String =
        """YSSY  Sydney Kingsford Smith                            21      -33.946111          151.177222""" & vbCrLf &
        """      16R                 155          109.50                   -33.930578          151.168611""" & vbCrLf &
        """EDDF  Frankfurt Main                                   364       50.033333            8.570556""" & vbCrLf &
        """      07C                 069          111.15                                                 """ & vbCrLf &
        """      25C                 249             ---                                                 """ & vbCrLf &
        """LIRF  Roma Fiumicino                                    15       41.800278           12.238889""" & vbCrLf &
        """      16L                 160          110.30                                                 """ & vbCrLf

    ''' <summary>The rows of Apts as the Airport List shows them, without their quotes.</summary>
    Public Shared ReadOnly AptsRows As String() = Apts.Replace("""", "").Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)

    ' Raw values: true heading 90 degrees, gyro drift 45, magnetic variation 11.25; 1000 m MSL;
    ' ground 100 m; latitude 22.5; longitude -11.25; FSX.
    Public Const Sim As String = "0580 1073741824" & vbLf & "0C3E 8192" & vbLf & "02A0 2048" & vbLf &
        "0570 4294967296000" & vbLf & "0B4C 100" & vbLf & "0560 10739297288192000" & vbLf &
        "0568 -576460752303423488" & vbLf & "3308 8" & vbLf

    Private Const Hidden As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public

    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Public ReadOnly Form As New WindowsApplication1.Form1()
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Answers As New Queue(Of DialogResult)
    Private ReadOnly answerer As New Timer With {.Interval = 50}
    Private ReadOnly startFolder As String = Environment.CurrentDirectory
    Private answered As Form

    Public Sub New(ByVal apts As String, Optional ByVal sim As String = Nothing)
        Directory.CreateDirectory(Folder)
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "switch_small.wav"), FilePath("switch_small.wav"))
        If apts IsNot Nothing Then File.WriteAllText(FilePath("apts.txt"), apts)
        If sim IsNot Nothing Then File.WriteAllText(FilePath("fsuipc-sim.txt"), sim)
        Environment.CurrentDirectory = Folder
        AddHandler answerer.Tick, AddressOf Answer
        answerer.Start()
        Form.Show()
        Pump(100)
    End Sub

    ''' <summary>Starts the program on Apts and loads it, as a user would.</summary>
    Public Shared Function Loaded() As FormDriver
        Dim d As New FormDriver(Apts)
        d.Click("btnGetApts")
        Return d
    End Function

    Public Function FilePath(ByVal name As String) As String
        Return Path.Combine(Folder, name)
    End Function

    Public Function Find(Of T As Control)(ByVal name As String) As T
        Return CType(Form.Controls.Find(name, True)(0), T)
    End Function

    Public Function Text(ByVal name As String) As String
        Return Find(Of Control)(name).Text
    End Function

    Public Sub Type(ByVal name As String, ByVal value As String)
        Find(Of Control)(name).Text = value
    End Sub

    Public Function Items(ByVal name As String) As String()
        Return Find(Of ListBox)(name).Items.Cast(Of Object).Select(Function(o) CStr(o)).ToArray()
    End Function

    Public ReadOnly Property Timer1 As Timer
        Get
            Return CType(GetType(WindowsApplication1.Form1).GetProperty("Timer1", Hidden).GetValue(Form), Timer)
        End Get
    End Property

    ''' <summary>Clicks a control, answering the message boxes with the given answers in turn.</summary>
    Public Sub Click(ByVal name As String, ByVal ParamArray replies As DialogResult())
        Raise(name, "OnClick", EventArgs.Empty, replies)
    End Sub

    ''' <summary>Selects a row of a list box and clicks it.</summary>
    Public Sub ClickRow(ByVal name As String, ByVal row As Integer, ByVal ParamArray replies As DialogResult())
        Find(Of ListBox)(name).SelectedIndex = row
        Click(name, replies)
    End Sub

    ''' <summary>Releases a mouse button over a row of a list box.</summary>
    Public Sub MouseUp(ByVal name As String, ByVal row As Integer, ByVal button As MouseButtons, ByVal ParamArray replies As DialogResult())
        Dim r As Drawing.Rectangle = Find(Of ListBox)(name).GetItemRectangle(row)
        Raise(name, "OnMouseUp", New MouseEventArgs(button, 1, r.X + 5, r.Y + r.Height \ 2, 0), replies)
    End Sub

    Public Sub Raise(ByVal name As String, ByVal handler As String, ByVal args As EventArgs, ByVal replies As DialogResult())
        Messages.Clear()
        Array.ForEach(replies, AddressOf Answers.Enqueue)
        Dim target As Control = Find(Of Control)(name)
        GetType(Control).GetMethod(handler, Hidden).Invoke(target, New Object() {args})
        Pump(100)
    End Sub

    Public Sub Pump(ByVal milliseconds As Integer)
        Dim until As Date = Date.Now.AddMilliseconds(milliseconds)
        Do While Date.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    Private Sub Answer(ByVal sender As Object, ByVal e As EventArgs)
        For Each box As Form In Application.OpenForms
            If box.GetType().Name = "MessageBoxForm" AndAlso box IsNot answered Then
                answered = box
                Messages.Add(CStr(box.GetType().GetField("msgbox_text", Hidden).GetValue(box)))
                box.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.OK)
                Exit For
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Close()
        answerer.Dispose()
        Environment.CurrentDirectory = startFolder
        Directory.Delete(Folder, True)
    End Sub
End Class
