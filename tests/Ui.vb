Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the tests on one UI thread, as the program runs: the forms' default instances belong to it.
''' Message boxes that the program shows are closed there, their texts kept in Messages.
''' </summary>
Friend Module Ui
    Public ReadOnly Messages As New List(Of String)
    Private _host As Form
    Private ReadOnly _ready As New ManualResetEvent(False)

    ''' <summary>The program's default form instances, Form1 as F.</summary>
    Public ReadOnly Property Forms As Global.PingPongDart.My.MyProject.MyForms
        Get
            Return Global.PingPongDart.My.MyProject.Forms
        End Get
    End Property

    Public ReadOnly Property F As Form1
        Get
            Return Forms.Form1
        End Get
    End Property

    Public Sub Run(action As Action)
        SyncLock Messages
            If _host Is Nothing Then
                Dim t As New Thread(AddressOf Loop_)
                t.SetApartmentState(ApartmentState.STA)
                t.IsBackground = True
                t.Start()
                _ready.WaitOne()
            End If
        End SyncLock
        Dim fehler As Exception = Nothing
        _host.Invoke(Sub()
                         Try
                             Messages.Clear()
                             If Not F.Visible Then F.Show()
                             action()
                         Catch ex As Exception
                             fehler = ex
                         End Try
                     End Sub)
        If fehler IsNot Nothing Then Throw New Exception(fehler.Message, fehler)
    End Sub

    Private Sub Loop_()
        _host = New Form With {.ShowInTaskbar = False}
        Dim closer As New System.Windows.Forms.Timer With {.Interval = 100, .Enabled = True}
        AddHandler closer.Tick, AddressOf CloseMessageBoxes
        AddHandler _host.Load, Sub() _ready.Set()
        _host.Opacity = 0
        Application.Run(_host)
    End Sub

    Private Sub CloseMessageBoxes(sender As Object, e As EventArgs)
        For Each box In Application.OpenForms.Cast(Of Form).ToList()
            If box.GetType().Name <> "MessageBoxForm" Then Continue For
            Dim text = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Messages.Add(CStr(text?.GetValue(box)))
            box.Close()
        Next
    End Sub

    ''' <summary>Lets the UI thread handle what waits, for the given time.</summary>
    Public Sub Pump(milliseconds As Integer)
        Dim ende = Date.Now.AddMilliseconds(milliseconds)
        Do
            Application.DoEvents()
            Thread.Sleep(5)
        Loop While Date.Now < ende
    End Sub

    ''' <summary>Raises a control's event as Windows Forms does, through its On... method.</summary>
    Public Sub Raise(target As Control, name As String, args As EventArgs)
        GetType(Control).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {args})
    End Sub

    ''' <summary>The left button at (x, y) on the 3D view, as the mouse gives it.</summary>
    Public Sub Mouse(name As String, x As Integer, y As Integer)
        Raise(F.RenderPanel, name, New MouseEventArgs(MouseButtons.Left, 1, x, y, 0))
    End Sub

    Public Sub ClickPanel(x As Integer, y As Integer)
        Mouse("OnMouseDown", x, y)
        Mouse("OnMouseUp", x, y)
    End Sub

    ''' <summary>One tick of a timer, as its interval would give it.</summary>
    Public Sub Tick(timer As System.Windows.Forms.Timer)
        GetType(System.Windows.Forms.Timer).GetMethod("OnTick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
            Invoke(timer, {EventArgs.Empty})
    End Sub

    Public Function Centre() As Point
        Return New Point(F.RenderPanel.Width \ 2, F.RenderPanel.Height \ 2)
    End Function

    ''' <summary>Writes a model file and loads it as File > Load does.</summary>
    Public Sub LoadModel(text As String)
        Dim name = IO.Path.Combine(IO.Path.GetTempPath(), "pptest" & Guid.NewGuid().ToString("N") & ".mup")
        IO.File.WriteAllText(name, text)
        datei_name = name
        sichern_.einladen()
    End Sub

    ''' <summary>Two triangles of parts 1 and 2 facing the main view, the second nearer.</summary>
    Public Const TwoParts As String =
        "NODES 6" & vbLf & "1 -10 0 -10" & vbLf & "2 10 0 -10" & vbLf & "3 0 0 10" & vbLf &
        "4 -10 5 -10" & vbLf & "5 10 5 -10" & vbLf & "6 0 5 10" & vbLf &
        "TRIANGLES 2" & vbLf & "1 2 3 1 1" & vbLf & "4 5 6 2 2" & vbLf &
        "PARTS 2" & vbLf & "0 0 0 0 0 255 255 0 0" & vbLf & "0 0 0 0 0 65280 0 255 0"
End Module
